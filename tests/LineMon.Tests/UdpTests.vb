''' <summary>
''' Exercises the UDP data source on loopback: Send writes a datagram from a short-lived client, and
''' the tests wait for frmMain to append it to the window. The first test also checks that the
''' sender's address reaches the status bar only on the UI thread, that a port change while open
''' reopens on the new port, and that nothing arrives after Disconnect. The second holds the port
''' with an exclusive socket so that opening it fails.
''' </summary>
Public Class UdpTests
    Inherits clsFormTest

    Private Shared Sub Send(ByVal text As String, ByVal port As Integer)
        Using u As New Net.Sockets.UdpClient
            ' text.Length works as the byte count because ASCII gives one byte per character.
            u.Send(System.Text.Encoding.ASCII.GetBytes(text), text.Length, "127.0.0.1", port)
        End Using
    End Sub

    <Fact>
    Public Sub UdpShowsDatagramsAndReopensOnPortChange()
        Dim Port As Integer = FreeUdpPort()
        Dim SetOffUiThread As Boolean = False
        ' The handler runs on whichever thread sets the text, so this records any change made off
        ' the UI thread.
        AddHandler Main.tsslPortSettings.TextChanged, Sub() SetOffUiThread = SetOffUiThread Or Main.InvokeRequired
        Main.rbDataUdp.PerformClick()
        Main.nudDataPortUdp.Value = Port
        Main.btnConnect.PerformClick()
        Assert.Equal("UDP port open", Main.tsslPortState.Text)
        Assert.Equal("Disconnect", Main.btnConnect.Text)

        Send("first datagram", Port)
        Assert.True(WaitFor(Function() Main.txtRxData.Text = "first datagram"))
        Assert.True(WaitFor(Function() Main.tsslPortSettings.Text.StartsWith("Source: 127.0.0.1:")))
        Assert.False(SetOffUiThread)

        Dim NewPort As Integer = FreeUdpPort()
        Main.nudDataPortUdp.Value = NewPort
        Assert.Equal("UDP port open", Main.tsslPortState.Text)
        Send(" second", NewPort)
        Assert.True(WaitFor(Function() Main.txtRxData.Text = "first datagram second"))

        Main.btnConnect.PerformClick()
        Assert.Equal("UDP port closed", Main.tsslPortState.Text)
        Assert.Equal("Connect", Main.btnConnect.Text)
        Send(" late", NewPort)
        Pump(300)
        Assert.Equal("first datagram second", Main.txtRxData.Text)
    End Sub

    <Fact>
    Public Sub UdpPortInUseGivesErrorBox()
        Dim Port As Integer = FreeUdpPort()
        Using Holder As New Net.Sockets.Socket(Net.Sockets.AddressFamily.InterNetwork, Net.Sockets.SocketType.Dgram, Net.Sockets.ProtocolType.Udp)
            Holder.ExclusiveAddressUse = True
            Holder.Bind(New Net.IPEndPoint(Net.IPAddress.Any, Port))
            Main.rbDataUdp.PerformClick()
            Main.nudDataPortUdp.Value = Port

            Dim Box As String = Answer(Sub() Main.btnConnect.PerformClick())
            Assert.StartsWith("UDP Port Error: Cannot open UDP port " & Port & " because it is already in use", Box)
            Assert.Equal("UDP port closed", Main.tsslPortState.Text)
            Assert.Equal("Connect", Main.btnConnect.Text)
        End Using
    End Sub

End Class
