''' <summary>
''' Needs the serial device stand-in (stubs/serial-device.sh) with its defaults, and its
''' ttyioctl.so as LD_PRELOAD, as the README's test command sets up.
''' </summary>
Public Class SerialTests
    Inherits clsFormTest

    ''' <summary>
    ''' Must be one of the listed ports for SelectedItem to take it.
    ''' </summary>
    Private Const cPort As String = "/dev/ttyUSB0"
    ''' <summary>
    ''' Bytes written to this file arrive at the opened port.
    ''' </summary>
    Private Const cDevice As String = "/tmp/linemon-device"

    ''' <summary>
    ''' Mono's SerialPort never raises DataReceived, so the test raises it as a port would.
    ''' </summary>
    Private Sub RaiseDataReceived()
        ' SerialDataReceivedEventArgs has no public constructor, so it is built through its
        ' non-public one with SerialData.Chars.
        Dim Args As Object = Activator.CreateInstance(GetType(IO.Ports.SerialDataReceivedEventArgs), cFlags, Nothing, {IO.Ports.SerialData.Chars}, Nothing)
        ' Invoked on Main.SerialPort, so frmMain's own DataReceived handler runs.
        GetType(IO.Ports.SerialPort).GetMethod("OnDataReceived", cFlags, Nothing, {Args.GetType}, Nothing).Invoke(Main.SerialPort, {Args})
    End Sub

    <Fact>
    Public Sub SerialPortShowsWhatTheDeviceSends()
        Main.cboComPortList.SelectedItem = cPort
        Main.rbBaud9600.PerformClick()
        Main.rbDataBits7.PerformClick()
        Main.rbParityEven.PerformClick()
        Main.rbStopBits2.PerformClick()
        ' The status shows port and baud, then data bits, parity and stop bits.
        Assert.Equal(cPort & ": 9600 7-Even-Two", Main.tsslPortSettings.Text)

        Main.btnConnect.PerformClick()
        Assert.Equal("Serial port open", Main.tsslPortState.Text)
        Assert.Equal("Disconnect", Main.btnConnect.Text)

        Using Device As New IO.FileStream(cDevice, IO.FileMode.Open, IO.FileAccess.Write)
            ' 17 bytes: 15 for the text and 2 for CR LF.
            Device.Write(System.Text.Encoding.ASCII.GetBytes("from the device" & vbCrLf), 0, 17)
        End Using
        ' The event is raised only once the bytes are readable, so the handler finds all 17.
        Assert.True(WaitFor(Function() Main.SerialPort.BytesToRead = 17))
        RaiseDataReceived()
        Assert.True(WaitFor(Function() Main.txtRxData.Text = "from the device" & vbCrLf))

        ' Clicking the already selected serial data type must leave the open port alone.
        Main.rbDataSerial.PerformClick()
        Assert.Equal("Serial port open", Main.tsslPortState.Text)
        Assert.Equal("Disconnect", Main.btnConnect.Text)

        ' A baud change while open applies to the port without closing it.
        Main.rbBaud19200.PerformClick()
        Assert.True(Main.SerialPort.IsOpen)
        Assert.Equal(19200, Main.SerialPort.BaudRate)
        Assert.Equal(cPort & ": 19200 7-Even-Two", Main.tsslPortSettings.Text)

        Main.btnConnect.PerformClick()
        Assert.Equal("Serial port closed", Main.tsslPortState.Text)
        Assert.Equal("Connect", Main.btnConnect.Text)
        Assert.False(Main.SerialPort.IsOpen)
    End Sub

    <Fact>
    Public Sub SerialPortThatCannotOpenGivesErrorBox()
        ' Text rather than SelectedItem, because this name is not in the list.
        Main.cboComPortList.Text = "/dev/ttyUSB_none"
        Dim Box As String = Answer(Sub() Main.btnConnect.PerformClick())
        Assert.StartsWith("Error: Cannot open serial port:", Box)
        Assert.Equal("Serial port closed", Main.tsslPortState.Text)
        Assert.Equal("Connect", Main.btnConnect.Text)
    End Sub

End Class
