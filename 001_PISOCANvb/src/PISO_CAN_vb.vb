' A Windows form that drives the VxCAN library: each button calls a library function directly or
' through a helper that reads the form's controls, turns their text into numbers and passes them
' on. Loading the form runs InitialState, which starts the engine, fills the combo boxes with
' fixed choices and builds the two DataTables behind the module and receive grids; the other
' routines rely on that having happened. Get Module fills the port combo box, and its selected
' index is then used as the port number for opening, closing, sending, counting and receiving.
' Received frames are added to a table that keeps growing across clicks and is rebound to its grid
' after each read.
Imports VxCAN_DotNET.VxCAN_DotNET

Public Class PISO_CAN_vb
    ''' <summary>
    ''' Late-bound DataTable with one row per reported port; SetModuleView creates it and
    ''' ShowModuleView clears and refills it.
    ''' </summary>
    Private m_list
    ''' <summary>
    ''' Late-bound DataTable of received frames; SetReceiveView creates it and DoReceive only
    ''' appends, so rows build up for as long as the form is open.
    ''' </summary>
    Private r_list
    ''' <summary>
    ''' Scratch row shared by ShowModuleView and DoReceive; each takes a fresh NewRow before filling
    ''' and adding it.
    ''' </summary>
    Private dRow
    Private Sub btActiveEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btActiveEngine.Click
        VxCAN_ActiveEngine()
    End Sub

    Private Sub btCloseEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCloseEngine.Click
        VxCAN_CloseEngine()
    End Sub

    Private Sub btGetModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGetModule.Click
        doGetModule()
    End Sub

    Private Sub btShowEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btShowEngine.Click
        VxCAN_ShowEngine()
    End Sub

    Private Sub btResetEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btResetEngine.Click
        VxCAN_ResetEngine()
    End Sub

    Private Sub btHideEngine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btHideEngine.Click
        VxCAN_HideEngine()
    End Sub

    Private Sub btOpenCAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOpenCAN.Click
        DoOpenCAN()
    End Sub

    Private Sub btCloseCAN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCloseCAN.Click
        ' With no port chosen (Get Module not run, or nothing selected) this returns early instead
        ' of passing -1 to CByte.
        If cbVxCANPort.SelectedIndex < 0 Then Exit Sub
        VxCAN_CloseCAN(CByte(cbVxCANPort.SelectedIndex))
    End Sub

    Private Sub btSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSend.Click
        DoSend()
    End Sub

    Private Sub btReceive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btReceive.Click
        DoReceive()
    End Sub

    Private Sub btRxMsgCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btRxMsgCount.Click
        Dim wTotalRxMsgCount As UInt16
        If cbVxCANPort.SelectedIndex < 0 Then Exit Sub
        ' The count comes back through the ByRef argument.
        VxCAN_RxMsgCount(CByte(cbVxCANPort.SelectedIndex), wTotalRxMsgCount)
        tbRxMsgCount.Text = wTotalRxMsgCount.ToString
    End Sub

    Private Sub btCloseForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCloseForm.Click
        ' The engine is closed before the form goes away.
        VxCAN_CloseEngine()
        Me.Close()
    End Sub

    Private Sub PISO_CAN_vb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitialState()
    End Sub

    Public Sub InitialState()
        ' The engine is started first, and SetModuleView and SetReceiveView create the tables that
        ' later routines fill.
        VxCAN_ActiveEngine()
        Call SetACC_ACM_tb()
        Call SetBaudRate_cb()
        Call SetVxCANPort_cb()
        Call SetMode_cb()
        Call SetRTR_cb()
        Call SetLen_cb()
        Call SetSendData_tb()
        Call SetModuleView()
        Call SetReceiveView()
    End Sub

    Public Sub SetACC_ACM_tb()
        Dim i As Integer
        Dim tbACC() As TextBox = {tbACC0, tbACC1, tbACC2, tbACC3}
        Dim tbACM() As TextBox = {tbACM0, tbACM1, tbACM2, tbACM3}
        For i = 0 To 3
            tbACC(i).Text = "00"
            tbACC(i).MaxLength = 2
            ' DoOpenCAN combines these defaults into 0 for ACC and &HFFFFFFFF for ACM; MaxLength 2
            ' limits typed input to one hex byte per box.
            tbACM(i).Text = "FF"
            tbACM(i).MaxLength = 2
        Next i
    End Sub

    Public Sub SetBaudRate_cb()
        Dim i As Integer
        cbBaudRate.DropDownStyle = ComboBoxStyle.DropDownList
        cbBaudRate.MaxDropDownItems = 4
        Dim BaudRateString() As String = {"10K", "20K", "50K", "100K", _
                                          "125K", "250K", "500K", "800K", "1000K"}
        For i = 0 To 8
            cbBaudRate.Items.Add(BaudRateString(i))
        Next i
        ' Index 4 is "125K". DoOpenCAN sends the index, not the text, so reordering this list
        ' changes what is sent.
        cbBaudRate.SelectedIndex = 4
    End Sub

    Public Sub SetVxCANPort_cb()
        ' The items stay empty here; ShowModuleView adds one entry per port.
        cbVxCANPort.MaxDropDownItems = 4
        cbVxCANPort.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    Public Sub SetMode_cb()
        cbMode.MaxDropDownItems = 4
        cbMode.DropDownStyle = ComboBoxStyle.DropDownList
        cbMode.Items.Add("11-bit ID")
        cbMode.Items.Add("29-bit ID")
        ' DoSend passes the index (0 or 1) as the mode byte, and DoReceive reads a received mode
        ' of 1 as 29-bit.
        cbMode.SelectedIndex = 0
    End Sub

    Public Sub SetRTR_cb()
        cbRTR.DropDownStyle = ComboBoxStyle.DropDownList
        cbRTR.Items.Add("No")
        cbRTR.Items.Add("Yes")
        cbRTR.SelectedIndex = 0
    End Sub

    Public Sub SetLen_cb()
        Dim i As Integer
        cbDlen.MaxDropDownItems = 4
        cbDlen.DropDownStyle = ComboBoxStyle.DropDownList
        For i = 0 To 8
            ' The items are the numbers 0 to 8, so SelectedIndex equals the data length; the
            ' default is 8 bytes.
            cbDlen.Items.Add(i)
        Next i
        cbDlen.SelectedIndex = 8
    End Sub

    Public Sub SetSendData_tb()
        Dim i As Integer
        Dim tbData() As TextBox = {tbD0, tbD1, tbD2, tbD3, tbD4, tbD5, tbD6, tbD7}
        For i = 0 To 7
            tbData(i).MaxLength = 2
        Next i
        tbID.MaxLength = 5
    End Sub

    Public Sub SetModuleView()
        Dim i As Integer
        m_list = New DataTable()
        m_list.Columns.Add(New DataColumn("VxCAN Port"))
        m_list.Columns.Add(New DataColumn("Module Name"))
        m_list.Columns.Add(New DataColumn("Module ID"))
        m_list.Columns.Add(New DataColumn("Local Port"))
        ' Binding through a DataView makes the grid create one column per table column, which is
        ' why Columns(0) to Columns(3) exist in the loop below.
        dgvModuleView.DataSource = New DataView(m_list)
        dgvModuleView.AutoResizeRows()
        dgvModuleView.AutoResizeColumns()
        dgvModuleView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        For i = 0 To 3
            dgvModuleView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next i
    End Sub

    Public Sub SetReceiveView()
        Dim i As Integer
        r_list = New DataTable()
        r_list.Columns.Add(New DataColumn("NO."))
        r_list.Columns.Add(New DataColumn("Mode"))
        r_list.Columns.Add(New DataColumn("ID"))
        r_list.Columns.Add(New DataColumn("RTR"))
        r_list.Columns.Add(New DataColumn("Len"))
        r_list.Columns.Add(New DataColumn("D0"))
        r_list.Columns.Add(New DataColumn("D1"))
        r_list.Columns.Add(New DataColumn("D2"))
        r_list.Columns.Add(New DataColumn("D3"))
        r_list.Columns.Add(New DataColumn("D4"))
        r_list.Columns.Add(New DataColumn("D5"))
        r_list.Columns.Add(New DataColumn("D6"))
        r_list.Columns.Add(New DataColumn("D7"))
        r_list.Columns.Add(New DataColumn("Time Stamps(ms)"))
        r_list.Columns.Add(New DataColumn("VxCAN Port"))
        dgvReceiveView.DataSource = New DataView(r_list)
        dgvReceiveView.AutoResizeColumns()
        dgvReceiveView.AutoResizeRows()
        dgvReceiveView.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The 15 table columns have indexes 0 to 14.
        For i = 0 To 14
            dgvReceiveView.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Next i
    End Sub

    Public Sub doGetModule()
        Dim wTotalCANPort As Byte
        ' Get module to fix the array maximum is 50
        Dim ModuleNameList(50) As UInt32
        Dim ModuleIDList(50) As UInt32
        Dim LocalPortIDList(50) As Byte

        ' The count and the three arrays are filled through ByRef arguments; ShowModuleView reads
        ' only the first count entries of each array.
        VxCAN_TotalCANPort(wTotalCANPort, ModuleNameList, ModuleIDList, LocalPortIDList)
        ShowModuleView(wTotalCANPort, ModuleNameList, ModuleIDList, LocalPortIDList)
    End Sub


    Public Sub ShowModuleView(ByVal TotalCANPort As Byte, ByVal ModuleNameList() As UInt32, ByVal ModuleIDList() As UInt32, ByVal LocalPortIDList() As Byte)
        Dim i As Integer
        Dim sign1, sign2, sign3, sign4, ModuleID As String
        ' Both lists are cleared so repeated Get Module clicks do not add duplicates.
        cbVxCANPort.Items.Clear()
        m_list.Clear()
        ' TotalCANPort - 1 is computed as an Integer, so zero ports give 0 To -1 and the loop is
        ' skipped, leaving an empty list.
        For i = 0 To TotalCANPort - 1
            ' Item i goes in at position i, so the combo's SelectedIndex equals the port number
            ' used everywhere else.
            cbVxCANPort.Items.Add(i)
            dRow = m_list.NewRow()
            dRow(0) = i
            ' A code not listed here leaves the Module Name cell empty.
            Select Case ModuleNameList(i)
                Case 1000
                    dRow(1) = "I-7540D"
                Case 1001
                    dRow(1) = "I-7530"
                Case 1002
                    dRow(1) = "I-7565"
                Case 1003
                    dRow(1) = "I-7665-H1"
                Case 1004
                    dRow(1) = "I-7565-H2"
                Case 2000
                    dRow(1) = "PISO-CAN 200"
                Case 2001
                    dRow(1) = "PISO-CAN 400"
                Case 2002
                    dRow(1) = "PISO-CAN 200U"
                Case 2003
                    dRow(1) = "PISO-CAN 400U"
                Case 2004
                    dRow(1) = "PEX-CAN 200i"
                Case 2005
                    dRow(1) = "PEX-CAN 400i"
                Case 2006
                    dRow(1) = "PCM-CAN 200"
                Case 2007
                    dRow(1) = "PCM-CAN 400"
            End Select

            If ModuleNameList(i) = 1000 Then
                ' decode Module ID to IP address
                ModuleID = Convert.ToString(ModuleIDList(i), 16).PadLeft(8, "0"c)
                ' Each pair of hex digits becomes one decimal part, most significant first:
                ' &HC0A80101 gives "c0a80101", then 192.168.1.1. Padding to 8 digits keeps small
                ' values such as &H0A000001 aligned to four pairs.
                sign1 = Convert.ToString(Convert.ToUInt32(ModuleID.Substring(0, 2), 16), 10)
                sign2 = Convert.ToString(Convert.ToUInt32(ModuleID.Substring(2, 2), 16), 10)
                sign3 = Convert.ToString(Convert.ToUInt32(ModuleID.Substring(4, 2), 16), 10)
                sign4 = Convert.ToString(Convert.ToUInt32(ModuleID.Substring(6, 2), 16), 10)
                dRow(2) = sign1 & "." & sign2 & "." & sign3 & "." & sign4
            Else
                ' Other module types show the raw ID in decimal.
                dRow(2) = ModuleIDList(i)
            End If

            dRow(3) = LocalPortIDList(i)
            m_list.Rows.Add(dRow)
        Next i
        ' The grid is rebound so it shows the refilled table.
        dgvModuleView.DataSource = New DataView(m_list)
    End Sub

    ' Action Open CAN
    Public Sub DoOpenCAN()
        Dim wACC As UInt32
        Dim wACM As UInt32
        Dim result As UInt32

        Try
            ' The four boxes are put together most significant first: ACC3..ACC0 =
            ' "12","34","56","78" gives &H12345678. Text that is not hex raises FormatException,
            ' which the Catch turns into the error box.
            wACC = Convert.ToUInt32(tbACC3.Text, 16)
            wACC *= 256
            wACC += Convert.ToUInt32(tbACC2.Text, 16)
            wACC *= 256
            wACC += Convert.ToUInt32(tbACC1.Text, 16)
            wACC *= 256
            wACC += Convert.ToUInt32(tbACC0.Text, 16)

            wACM = Convert.ToUInt32(tbACM3.Text, 16)
            wACM *= 256
            wACM += Convert.ToUInt32(tbACM2.Text, 16)
            wACM *= 256
            wACM += Convert.ToUInt32(tbACM1.Text, 16)
            wACM *= 256
            wACM += Convert.ToUInt32(tbACM0.Text, 16)


            ' The baud rate is sent as its list index. If no port is selected, CByte(-1) raises an
            ' overflow, which also ends in the Catch.
            result = VxCAN_OpenCANEx(CByte(cbVxCANPort.SelectedIndex), CByte(cbBaudRate.SelectedIndex), wACC, wACM)
            ' Any nonzero return is reported as a failure.
            If result <> 0 Then
                MessageBox.Show("Setting Error !", "Configure CAN")
            Else
                MessageBox.Show("Setting OK !", "Configure CAN")
            End If
        Catch ex As Exception
            MessageBox.Show("Setting Error!", "Configure CAN")
        End Try
    End Sub

    ' Action Send CAN
    Public Sub DoSend()
        ' Clears the count box so an old count is not left showing after a send.
        tbRxMsgCount.Text = ""
        Dim i As Integer
        Dim result As UInt32
        Dim sData(8) As Byte
        Dim tbData() As TextBox = {tbD0, tbD1, tbD2, tbD3, tbD4, tbD5, tbD6, tbD7}
        Dim ID As UInt32
        Try
            ' Only the first Dlen boxes are parsed; the bytes after them stay 0.
            For i = 0 To cbDlen.SelectedIndex - 1
                sData(i) = Convert.ToByte(tbData(i).Text.ToUpper, 16)
            Next i
            ' The ID is read as hex, so "1A5" becomes 421.
            ID = Convert.ToUInt32(tbID.Text.ToUpper, 16)
            ' The mode, RTR and length combo indexes are passed directly as byte values. With no
            ' port selected, CByte(-1) overflows and the Catch shows the error box.
            result = VxCAN_Send(CByte(cbVxCANPort.SelectedIndex), ID, CByte(cbMode.SelectedIndex), CByte(cbRTR.SelectedIndex), CByte(cbDlen.SelectedIndex), sData)

            If result <> 0 Then
                MessageBox.Show("Setting Error !", "Send CAN")
            End If
        Catch ex As Exception
            MessageBox.Show("Setting Error!", "Send CAN")
        End Try
    End Sub

    ' Do Receive CAN
    Public Sub DoReceive()
        Dim wTotalRxMsgCount As UInt16
        Dim dwID As UInt32
        Dim bMode, bRTR, bLen As Byte
        Dim sdwTimeStamps As UInt64

        Dim sData() As Byte = {0, 0, 0, 0, 0, 0, 0, 0}
        If cbVxCANPort.SelectedIndex < 0 Then Exit Sub
        ' The count is read only once, so the loop below reads exactly that many frames; frames
        ' that arrive during the loop wait for the next click.
        VxCAN_RxMsgCount(CByte(cbVxCANPort.SelectedIndex), wTotalRxMsgCount)

        Do While wTotalRxMsgCount > 0
            VxCAN_Receive(CByte(cbVxCANPort.SelectedIndex), dwID, bMode, bRTR, bLen, sData, sdwTimeStamps)
            dRow = r_list.NewRow()
            ' The number is the row count before this row is added, so the first frame is numbered
            ' 0 and numbering continues across reads.
            dRow(0) = r_list.Rows.Count.ToString

            If bMode = 1 Then
                dRow(1) = "29-bit ID"
            Else
                dRow(1) = "11-bit ID"
            End If
            ' Hex with no padding and in lowercase, so ID 421 appears as "1a5".
            dRow(2) = Convert.ToString(dwID, 16)
            If bRTR = 1 Then
                dRow(3) = "Yes"
            Else
                dRow(3) = "No"
            End If
            dRow(4) = bLen.ToString
            ' All eight bytes are shown whatever bLen is, and sData is reused from one frame to
            ' the next.
            For i As Integer = 0 To 7
                dRow(5 + i) = Convert.ToString(sData(i), 16)
            Next i
            ' "/" gives a Double and Convert.ToUInt64 rounds it, so a raw value of 12345678 is
            ' shown as 1235.
            dRow(13) = Convert.ToUInt64(sdwTimeStamps / 10000)
            ' The port column takes the current selection, which is also the port read from.
            dRow(14) = cbVxCANPort.SelectedIndex.ToString
            r_list.Rows.Add(dRow)
            wTotalRxMsgCount -= 1
        Loop
        ' The grid is rebound so the new rows appear.
        dgvReceiveView.DataSource = New DataView(r_list)
    End Sub
End Class
