''' <summary>Each job of the form, through its buttons, on the engine.</summary>
Public Class FormJobTests
    <Fact>
    Public Sub EngineButtonsCloseActivateResetShowAndHideTheEngine()
        ' After a reset, the frame already sent no longer waits on port 1, and sending from port 0
        ' gives the engine's error text, so ports must be opened again after a reset.
        Using form = ShowFormWithPortsOpen()
            SendFrom(form, 0, "123")
            Click(form, "btResetEngine")
            Assert.Equal("0", RxMsgCount(form, 1))
            Pick(form, "cbVxCANPort", 0)
            Assert.Equal("Setting Error !", Click(form, "btSend"))

            ' Once the engine is closed, listing the modules gives an empty grid and an empty port
            ' box; activating it again brings back the two rows.
            Click(form, "btCloseEngine")
            Click(form, "btGetModule")
            Assert.Equal(0, Rows(form, "dgvModuleView").Count)
            Assert.Empty(Find(Of ComboBox)(form, "cbVxCANPort").Items)
            Click(form, "btActiveEngine")
            Click(form, "btGetModule")
            Assert.Equal(2, Rows(form, "dgvModuleView").Count)
            ' Showing and hiding the engine are expected to open no message box.
            Assert.Null(Click(form, "btShowEngine"))
            Assert.Null(Click(form, "btHideEngine"))
        End Using
    End Sub

    <Fact>
    Public Sub GetModuleListsEachPortWithItsModule()
        ' Each comma-separated entry gives as many port rows as its last field, so 1+2+1 makes
        ' four rows numbered 0 to 3; the Finally clears the variable so later tests see the
        ' default modules.
        Environment.SetEnvironmentVariable("VXCAN_MODULES", "1000:0x7F000001:1,2000:7:2,2999:3:1")
        Try
            Using form = ShowForm()
                Click(form, "btGetModule")
                Dim modules = Rows(form, "dgvModuleView")
                Assert.Equal(4, modules.Count)
                Assert.Equal({"0", "I-7540D", "127.0.0.1", "1"}, Cells(modules(0)))
                Assert.Equal({"1", "PISO-CAN 200", "7", "1"}, Cells(modules(1)))
                Assert.Equal({"2", "PISO-CAN 200", "7", "2"}, Cells(modules(2)))
                ' An entry whose first field is not recognised still lists its port, with an empty
                ' name.
                Assert.Equal({"3", "", "3", "1"}, Cells(modules(3)))
                Assert.Equal({0, 1, 2, 3}, Find(Of ComboBox)(form, "cbVxCANPort").Items.Cast(Of Integer)())
            End Using
        Finally
            Environment.SetEnvironmentVariable("VXCAN_MODULES", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub OpenCanSetsPortBaudRateAndFilterOrReportsTheError()
        Using form = ShowForm()
            Click(form, "btGetModule")
            OpenPort(form, 0)
            ' Port 1 is then opened with these filter boxes, while port 0 kept the filter it was
            ' opened with.
            Fill(form, "tbACC0", "23", "tbACC1", "01", "tbACM0", "00", "tbACM1", "00", "tbACM2", "00", "tbACM3", "00")
            OpenPort(form, 1)
            SendFrom(form, 0, "124")
            SendFrom(form, 0, "123")
            Pick(form, "cbVxCANPort", 1)
            Click(form, "btReceive")
            ' Of the two frames sent, only ID 123 is expected in port 1's grid; column 2 holds the
            ' ID.
            Assert.Equal({"123"}, Rows(form, "dgvReceiveView").Cast(Of DataRowView).Select(Function(row) row(2).ToString()))

            ' With port 1 reopened at a rate unlike port 0's 125K, a frame from port 0 is not
            ' counted on port 1.
            Pick(form, "cbBaudRate", 5)
            OpenPort(form, 1)
            SendFrom(form, 0, "123")
            Assert.Equal("0", RxMsgCount(form, 1))

            Fill(form, "tbACC2", "xy")
            ' A box that is not hex gives "Setting Error!" with no space, unlike the engine's
            ' "Setting Error !"; the asserts compare the exact text.
            Assert.Equal("Setting Error!", Click(form, "btOpenCAN"))
            Fill(form, "tbACC2", "00")
            Click(form, "btCloseEngine")
            Assert.Equal("Setting Error !", Click(form, "btOpenCAN"))
        End Using
    End Sub

    <Fact>
    Public Sub CloseCanStopsFramesReachingThePort()
        Using form = ShowFormWithPortsOpen()
            ' Right after the list is refreshed, clicking is expected to open no message box.
            Click(form, "btGetModule")
            Assert.Null(Click(form, "btCloseCAN"))
            Pick(form, "cbVxCANPort", 1)
            Click(form, "btCloseCAN")
            SendFrom(form, 0, "123")
            Assert.Equal("0", RxMsgCount(form, 1))
        End Using
    End Sub

    <Fact>
    Public Sub SendPutsTheBoxesFrameOnTheSelectedPortOrReportsTheError()
        Using form = ShowFormWithPortsOpen()
            Pick(form, "cbMode", 1)
            Pick(form, "cbDlen", 3)
            ' With the 29-bit mode and the length at index 3, only the first three data boxes go
            ' out; the frame is read back through the wrapper, where 0 means success.
            SendFrom(form, 0, "1ABCD")
            Dim id As UInteger, mode, rtr, length As Byte, stamp As ULong
            Dim data(7) As Byte
            Assert.Equal(0UI, VxCAN_DotNET.VxCAN_DotNET.VxCAN_Receive(1, id, mode, rtr, length, data, stamp))
            Assert.Equal({&H1ABCDUI, 1UI, 0UI, 3UI}, {id, mode, rtr, length})
            ' Bytes past the length come back as zero even though boxes D3 to D7 still hold
            ' values.
            Assert.Equal(New Byte() {0, &H11, &H22, 0, 0, 0, 0, 0}, data)

            Pick(form, "cbMode", 0)
            Fill(form, "tbID", "800")
            ' ID 800 is too big for an 11-bit ID, so the engine rejects it; an empty data box next
            ' is caught by the form before any send.
            Assert.Equal("Setting Error !", Click(form, "btSend"))
            Fill(form, "tbID", "7FF", "tbD2", "")
            Assert.Equal("Setting Error!", Click(form, "btSend"))
        End Using
    End Sub

    <Fact>
    Public Sub ReceiveAppendsEveryWaitingFrameToTheGrid()
        Using form = ShowFormWithPortsOpen()
            SendFrom(form, 0, "1A")
            Pick(form, "cbVxCANPort", 1)
            ' This first receive takes the 1A frame; the second receive below appends two more
            ' rows, with row numbers going on from 1.
            Click(form, "btReceive")
            Pick(form, "cbRTR", 1)
            SendFrom(form, 0, "7FF")
            Pick(form, "cbRTR", 0)
            Pick(form, "cbMode", 1)
            SendFrom(form, 0, "1ABCD")
            ' SendFrom picked port 0, so port 1 is picked again before receiving.
            Pick(form, "cbVxCANPort", 1)
            Click(form, "btReceive")

            Dim frames = Rows(form, "dgvReceiveView")
            Assert.Equal(3, frames.Count)
            ' IDs show as lowercase hex and data bytes as hex without leading zeros; the RTR frame
            ' carries no data, so its bytes read 0.
            Assert.Equal({"0", "11-bit ID", "1a", "No", "8", "0", "11", "22", "33", "44", "55", "66", "77"}, Cells(frames(0)).Take(13))
            Assert.Equal({"1", "11-bit ID", "7ff", "Yes", "8", "0", "0", "0", "0", "0", "0", "0", "0"}, Cells(frames(1)).Take(13))
            Assert.Equal({"2", "29-bit ID", "1abcd", "No", "8", "0", "11", "22", "33", "44", "55", "66", "77"}, Cells(frames(2)).Take(13))
            For Each frame As DataRowView In frames
                ' The last two columns hold a stamp between 0 and 60000 and the value 1 for every
                ' frame.
                Assert.InRange(CULng(frame(13)), 0UL, 60000UL)
                Assert.Equal("1", frame(14))
            Next
            Click(form, "btGetModule")
            Assert.Null(Click(form, "btReceive"))
        End Using
    End Sub

    <Fact>
    Public Sub RxMsgCountShowsTheWaitingFrames()
        Using form = ShowFormWithPortsOpen()
            SendFrom(form, 0, "1")
            SendFrom(form, 0, "2")
            Click(form, "btGetModule")
            Assert.Null(Click(form, "btRxMsgCount"))
            ' Both frames still wait on port 1, so the box shows 2.
            Assert.Equal("2", RxMsgCount(form, 1))
        End Using
    End Sub
End Class
