Imports VxCAN_DotNET.VxCAN_DotNET

''' <summary>The wrapper's calls that the form does not use.</summary>
Public Class WrapperTests
    <Fact>
    Public Sub OpenResetStatusAndClearCallsWorkOnTheEngine()
        Dim count As UShort
        Dim data As Byte() = {1, 2, 3, 4, 5, 6, 7, 8}
        Assert.Equal(0UI, VxCAN_ActiveEngine())
        ' Port 1 reports a nonzero status until it has been opened.
        Assert.NotEqual(0UI, VxCAN_CANStatus(1))
        Assert.Equal(0UI, VxCAN_OpenCAN(0, 4))
        Assert.Equal(0UI, VxCAN_OpenCAN(1, 4))
        Assert.Equal(0UI, VxCAN_CANStatus(1))

        Assert.Equal(0UI, VxCAN_Send(0, &H5A5UI, 0, 0, 8, data))
        Assert.Equal(0UI, VxCAN_RxMsgCount(1, count))
        Assert.Equal(1, count)
        ' Resetting port 1 drops the frame waiting there, and clearing its receive buffer does the
        ' same to the next one.
        Assert.Equal(0UI, VxCAN_ResetCAN(1))
        VxCAN_RxMsgCount(1, count)
        Assert.Equal(0, count)

        Assert.Equal(0UI, VxCAN_Send(0, &H5A5UI, 0, 0, 8, data))
        Assert.Equal(0UI, VxCAN_ClearRxBuffer(1))
        VxCAN_RxMsgCount(1, count)
        Assert.Equal(0, count)
        Assert.Equal(0UI, VxCAN_ClearTxBuffer(0))

        Assert.Equal(0UI, VxCAN_CloseCAN(1))
        ' Once port 1 is closed, clearing its transmit buffer fails, while the same call on port
        ' 0, still open, succeeded.
        Assert.NotEqual(0UI, VxCAN_ClearTxBuffer(1))
    End Sub
End Class
