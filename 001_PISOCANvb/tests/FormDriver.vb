<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's form as a user does: finds its controls by name, fills and picks them,
''' clicks its buttons and answers the message box that a click opens. All the tests share the
''' one engine of the process, so none runs beside another.
''' </summary>
Friend Module FormDriver
    Public Function Find(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Shows a new form, so that its Load runs and activates the engine.</summary>
    Public Function ShowForm() As Form
        Dim form As New PISO_CAN_vb.PISO_CAN_vb()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub Fill(form As Form, ParamArray namesAndTexts() As String)
        For i As Integer = 0 To namesAndTexts.Length - 1 Step 2
            Find(Of TextBox)(form, namesAndTexts(i)).Text = namesAndTexts(i + 1)
        Next i
    End Sub

    Public Sub Pick(form As Form, name As String, index As Integer)
        Find(Of ComboBox)(form, name).SelectedIndex = index
    End Sub

    ''' <summary>Clicks the button; returns the text of the message box it opened, or Nothing.</summary>
    Public Function Click(form As Form, name As String) As String
        Dim text As String = Nothing
        Dim timer As New Timer With {.Interval = 20}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If open.GetType().Name = "MessageBoxForm" Then
                        text = CStr(open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open))
                        open.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        Find(Of Button)(form, name).PerformClick()
        timer.Dispose()
        Return text
    End Function

    ''' <summary>Opens the port at 125K with the filter boxes as they stand.</summary>
    Public Sub OpenPort(form As Form, port As Integer)
        Pick(form, "cbVxCANPort", port)
        Assert.Equal("Setting OK !", Click(form, "btOpenCAN"))
    End Sub

    ''' <summary>Shows a new form, lists the ports and opens ports 0 and 1 at 125K, passing every ID.</summary>
    Public Function ShowFormWithPortsOpen() As Form
        Dim form = ShowForm()
        Click(form, "btGetModule")
        OpenPort(form, 0)
        OpenPort(form, 1)
        Return form
    End Function

    ''' <summary>Clicks RxMsgCount for the port and returns what the box beside it shows.</summary>
    Public Function RxMsgCount(form As Form, port As Integer) As String
        Pick(form, "cbVxCANPort", port)
        Click(form, "btRxMsgCount")
        Return Find(Of TextBox)(form, "tbRxMsgCount").Text
    End Function

    ''' <summary>Sends an 11-bit frame of eight data bytes from the port.</summary>
    Public Sub SendFrom(form As Form, port As Integer, id As String)
        Pick(form, "cbVxCANPort", port)
        Fill(form, "tbID", id, "tbD0", "00", "tbD1", "11", "tbD2", "22", "tbD3", "33",
             "tbD4", "44", "tbD5", "55", "tbD6", "66", "tbD7", "77")
        Assert.Null(Click(form, "btSend"))
    End Sub

    Public Function Rows(form As Form, grid As String) As DataView
        Return CType(Find(Of DataGridView)(form, grid).DataSource, DataView)
    End Function

    Public Function Cells(row As DataRowView) As String()
        Return row.Row.ItemArray.Select(Function(value) value.ToString()).ToArray()
    End Function
End Module
