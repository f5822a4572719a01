''' <summary>The program started from its entry point, as the start command starts it.</summary>
Public Class StartTests
    ''' <summary>Runs the program's Main; once its window is up, runs the check from its message loop.</summary>
    Private Shared Function RunProgram(check As Action(Of Form)) As Exception
        Dim failure As Exception = Nothing
        ' The tick runs on the message loop that Main starts, so the check sees the real window
        ' while it is shown.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                ' Stopping first makes the check run only once, even if it takes longer than the
                ' interval.
                timer.Stop()
                Dim form As Form = Application.OpenForms(0)
                Try
                    check(form)
                Catch ex As Exception
                    failure = ex
                End Try
                ' Closing the window ends Main's message loop, which lets Invoke return.
                If Not form.IsDisposed Then form.Close()
            End Sub
        timer.Start()
        Try
            ' Invoke blocks until the program's window is closed.
            GetType(PISO_CAN_vb.PISO_CAN_vb).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Finally
            timer.Dispose()
        End Try
        Return failure
    End Function

    <Fact>
    Public Sub StartShowsDemoWindowWithPresetsAndActiveEngine()
        Dim failure = RunProgram(
            Sub(form)
                Assert.Equal("Demo_vb", form.Text)
                For Each box In {"tbACC0", "tbACC1", "tbACC2", "tbACC3"}
                    Assert.Equal("00", Find(Of TextBox)(form, box).Text)
                Next
                For Each box In {"tbACM0", "tbACM1", "tbACM2", "tbACM3"}
                    Assert.Equal("FF", Find(Of TextBox)(form, box).Text)
                Next
                Assert.Equal("125K", Find(Of ComboBox)(form, "cbBaudRate").Text)
                Assert.Equal("11-bit ID", Find(Of ComboBox)(form, "cbMode").Text)
                Assert.Equal("No", Find(Of ComboBox)(form, "cbRTR").Text)
                Assert.Equal("8", Find(Of ComboBox)(form, "cbDlen").Text)
                Assert.Equal(4, Find(Of DataGridView)(form, "dgvModuleView").Columns.Count)
                Assert.Equal(15, Find(Of DataGridView)(form, "dgvReceiveView").Columns.Count)
                Click(form, "btGetModule")
                ' With the default modules, listing them fills the port box with ports 0 and 1.
                Assert.Equal({0, 1}, Find(Of ComboBox)(form, "cbVxCANPort").Items.Cast(Of Integer)())
            End Sub)
        Assert.Null(failure)
    End Sub

    <Fact>
    Public Sub BottomCloseEngineButtonClosesEngineAndEndsProgram()
        Dim failure = RunProgram(
            Sub(form)
                Click(form, "btCloseForm")
                Assert.True(form.IsDisposed)
            End Sub)
        Assert.Null(failure)
        ' Total starts at 1 so that the final assert shows the call wrote 0 into it.
        Dim total As Byte = 1
        ' After the program ends, listing the ports fails, which shows the engine was closed.
        Assert.NotEqual(0UI, VxCAN_DotNET.VxCAN_DotNET.VxCAN_TotalCANPort(total, New UInteger(50) {}, New UInteger(50) {}, New Byte(50) {}))
        Assert.Equal(0, total)
    End Sub
End Class
