''' <summary>
''' State handed to UdpClient.BeginReceive and read back in frmMain.ReceiveCallback.
''' </summary>
Public Class UdpClientState

    Public u As Net.Sockets.UdpClient
    ' Listening endpoint, overwritten with the sender's endpoint by EndReceive.
    Public e As Net.IPEndPoint
    Public IsOpen As Boolean = False

    ''' <summary>
    ''' Port state text for the status bar, worded like the serial port's.
    ''' </summary>
    Public ReadOnly Property IsOpenString As String
        Get
            If IsOpen Then
                Return "UDP port open"
            Else
                Return "UDP port closed"
            End If
        End Get
    End Property

End Class
