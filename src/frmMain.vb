' Implements the main window of a serial and UDP terminal that shows incoming text in txtRxData,
' optionally with timestamps, and can copy it to a capture file. Received data comes either from
' the SerialPort DataReceived event or from an asynchronous UDP receive loop. Both run off the UI
' thread and hand their text to updateTextBox through BeginInvoke. updateTextBox adds a timestamp
' from MakeTimestring, converts the text for display with Translate, trims old text and appends
' the untranslated string to the capture file. Port settings, display mode and data type are kept
' in radio button Tag values and read back through SelectedRadioButton. Window layout, font,
' colours, UDP port and timestamp options are restored from My.Settings at load and saved when the
' form closes.
Imports System.IO.Ports

Public Class frmMain

    ' === Private constants ===

    Private Const cBugFixStr As String = "++BugFixStr++"
    ''' <summary>
    ''' btnConnect's text doubles as the connection state: btnConnect_Click compares it with the
    ''' Connect label to choose between opening and closing, so every open and close path must set
    ''' it.
    ''' </summary>
    Private Const cConnectButtonLabelConnect As String = "Connect"
    Private Const cConnectButtonLabelDisconnect As String = "Disconnect"

    ' === Private enums ===

    Public Enum eDataType
        ''' <summary>
        ''' These values are stored in the rbData radio button tags and saved as an integer in
        ''' My.Settings.PortSettingDataType, so renumbering them changes which type a saved setting
        ''' selects.
        ''' </summary>
        Udp = 1
        Serial = 2
    End Enum
    ''' <summary>
    ''' The values are stored in the mode radio button tags, and ModeChanged reads them back into
    ''' TranslationMode.
    ''' </summary>
    Private Enum eTranslationMode
        NoTranslation = 1
        TranslateControlCodes = 2
        Hex = 3
    End Enum

    ' === INTERNAL DATA ===

    Private DoCaptureFile As Boolean = False
    ''' <summary>
    ''' Set by the start menu items but not read in the shown code; updateTextBox always appends
    ''' once capture is on.
    ''' </summary>
    Private CaptureAppend As Boolean
    ''' <summary>
    ''' The default capture file is the assembly name plus ".txt" on the desktop, and the save
    ''' dialog opens at this location.
    ''' </summary>
    Private DfltCaptureFileName As String = My.Application.Info.AssemblyName & ".txt"
    Private DfltCaptureFilePath As String = My.Computer.FileSystem.SpecialDirectories.Desktop
    Private CaptureFileName As String = DfltCaptureFilePath & "\" & DfltCaptureFileName
    Private DoTimestamp As Boolean = False
    ''' <summary>
    ''' These are Friend, so other code in the assembly can change them; MakeTimestring reads them
    ''' again for every received chunk.
    ''' </summary>
    Friend TimestampFormat As String
    Friend TimestampTermination As String
    Friend TimestampFractionalSeconds As Boolean
    Private TimestampFormatList As New clsTimeStampFormat

    ' === TCP/UDP data ===

    Private UdpState As New UdpClientState
    ' === Internal types ===


    Private TranslationMode As eTranslationMode
    Private DataType As eDataType

    ' === DisplayData delegate ===

    Delegate Sub DisplayData(ByVal Buffer As String)



    ''' <summary>
    ''' Order matters here: tags must be set before any handler reads them, and the radio buttons
    ''' must be checked before SetInitialComSettings selects a port, because that selection raises
    ''' cboComPortList.TextChanged, which runs ComSettingsChanged and reads every settings group.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = My.Application.Info.AssemblyName

        nudDataPortUdp.Height = cboComPortList.Height

        Call SetupRadioButtons()

        ' Fill combobox with available serial port names
        Dim i As Integer
        For i = 0 To My.Computer.Ports.SerialPortNames.Count - 1
            cboComPortList.Items.Add(My.Computer.Ports.SerialPortNames(i))
        Next
        cboComPortList.Sorted = True

        ' Set window size limit so that the left window frames don't collapse
        Dim s As New Size
        ' The minimum height is the form height without the receive box, so the box can shrink to
        ' nothing but the setting panels keep their space.
        s.Height = Me.Height - txtRxData.Height
        s.Width = 200
        Me.MinimumSize = s

        Call InitializeTssl()

        btnConnect.Text = cConnectButtonLabelConnect
        tsslPortState.Text = "Serial port closed"

        rbModeNoTranslation.Checked = True
        TranslationMode = eTranslationMode.NoTranslation

        ' Serial is checked first as the default; GetSavedSettings only overrides it when a saved
        ' integer matches a data type tag.
        rbDataSerial.Checked = True

        Call SetInitialComSettings()

        Call GetSavedSettings()

        ' Setting Checked in code raises no Click event, so the handler is called directly to
        ' enable the right controls for the restored data type.
        Call rbDataType_Click(Nothing, e)

    End Sub

    Private Sub StartAppendToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartAppendToolStripMenuItem.Click

        ' Writing an empty string opens the file in append mode, creating it if needed, which
        ' tests that the file can be opened before capture is turned on.
        If WriteStringToFile("", CaptureFileName, True) Then
            DoCaptureFile = True
            CaptureAppend = True
            tsslLogState.Text = "Capture on"
        End If

    End Sub

    Private Sub StartOverwriteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartOverwriteToolStripMenuItem.Click

        ' Opening in overwrite mode with an empty string empties the file once; all later writes
        ' from updateTextBox append to it.
        If WriteStringToFile("", CaptureFileName, False) Then
            DoCaptureFile = True
            CaptureAppend = False
            tsslLogState.Text = "Capture on"
        End If

    End Sub

    Private Sub StopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopToolStripMenuItem.Click

        DoCaptureFile = False
        tsslLogState.Text = "No capture"

    End Sub

    Private Sub ckbTimestamp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbTimestamp.Click

        If ckbTimestamp.Checked Then
            DoTimestamp = True
        Else
            DoTimestamp = False
        End If

    End Sub

    ''' <summary>
    ''' PortName cannot be changed while a SerialPort is open, so the port is closed, reconfigured,
    ''' then reopened only if it was open before the change.
    ''' </summary>
    Private Sub ComSettingsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbBaud115200.Click, rbBaud1200.Click, rbBaud19200.Click, rbBaud2400.Click, rbBaud300.Click, rbBaud38400.Click, rbBaud4800.Click, rbBaud57600.Click, rbBaud600.Click, rbBaud9600.Click, rbDataBits6.Click, rbDataBits7.Click, rbDataBits8.Click, rbParityEven.Click, rbParityMark.Click, rbParityNone.Click, rbParityOdd.Click, rbParitySpace.Click, rbStopBits1.Click, rbStopBits2.Click, cboComPortList.TextChanged

        Dim PortCurrentlyOpen As Boolean = SerialPort.IsOpen
        Call ClosePortSerial()
        Call SetPortSerial()
        If PortCurrentlyOpen Then Call OpenPortSerial()
        tsslPortSettings.Text = MakeComSettingsString(SerialPort)

    End Sub

    Private Sub ModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbModeHex.Click, rbModeTranslateControlCodes.Click, rbModeNoTranslation.Click

        ' The tag holds an eTranslationMode value; a user click always leaves one mode button
        ' checked.
        TranslationMode = CInt(SelectedRadioButton(gbMode).Tag)

    End Sub

    Private Sub btnConnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConnect.Click

        ' The Tag of the checked data-type button decides which transport to open or close.
        If btnConnect.Text = cConnectButtonLabelConnect Then

            ' Open serial port
            Select Case CInt(SelectedRadioButton(gbData).Tag)
                Case eDataType.Serial : Call OpenPortSerial()
                Case eDataType.Udp : Call OpenPortUdp()
                Case Else : MsgBox("Programmer error, no Data type (udp/serial) selected: Open")
            End Select

        Else

            ' Close serial port
            Select Case CInt(SelectedRadioButton(gbData).Tag)
                Case eDataType.Serial : Call ClosePortSerial()
                Case eDataType.Udp : Call ClosePortUdp()
                Case Else : MsgBox("Programmer error, no Data type (udp/serial) selected: Close")
            End Select

        End If

    End Sub

    ''' <summary>
    ''' The dialog's Apply event lets the chosen font be previewed without closing the dialog.
    ''' </summary>
    Private Sub FontDialog1_Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontDialog1.Apply

        Call ApplyFont()

    End Sub

    Private Sub tsmiConfigureFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiConfigureFont.Click

        Try
            FontDialog1.Color = txtRxData.ForeColor
            FontDialog1.Font = txtRxData.Font
            FontDialog1.FontMustExist = True
            If FontDialog1.ShowDialog() = DialogResult.OK Then Call ApplyFont()
        Catch ex As Exception
            Dim msg As String = "Sorry, font not changed - wierd error. I don't believe the following system error message, but here it is anyway." & vbNewLine & vbNewLine
            MsgBox(msg & ex.Message, MsgBoxStyle.Information, "Wierd Font Error")
        End Try

    End Sub

    Private Sub TsmiConfigureWindowColorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TsmiConfigureWindowColorToolStripMenuItem.Click

        ColorDialog1.Color = txtRxData.BackColor
        If ColorDialog1.ShowDialog = DialogResult.OK Then
            txtRxData.BackColor = (ColorDialog1.Color)
        End If

    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click

        txtRxData.Clear()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click

        Call AboutBox.ShowDialog()

    End Sub

    Private Sub SetFileToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SetFileToolStripMenuItem.Click

        SaveFileDialog.CheckPathExists = True
        SaveFileDialog.ValidateNames = True
        SaveFileDialog.SupportMultiDottedExtensions = False
        SaveFileDialog.Title = "Capture File"
        SaveFileDialog.InitialDirectory = DfltCaptureFilePath
        SaveFileDialog.FileName = DfltCaptureFileName
        ' Cancelling keeps the previous file name, and the status label is refreshed either way.
        If SaveFileDialog.ShowDialog() = DialogResult.OK Then CaptureFileName = SaveFileDialog.FileName
        tsslFileName.Text = CaptureFileName

    End Sub

    ''' <summary>
    ''' Only one transport is active at a time: choosing Serial closes an open UDP listener, and
    ''' choosing UDP closes the serial port.
    ''' </summary>
    Private Sub rbDataType_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDataSerial.Click, rbDataUdp.Click
        Select Case CInt(SelectedRadioButton(gbData).Tag)


            Case eDataType.Serial

                ' Serial, disable UDP, enable Serial
                If UdpState.IsOpen Then Call ClosePortUdp()
                nudDataPortUdp.Enabled = False
                cboComPortList.Enabled = True
                gbBaud.Enabled = True
                gbDataBits.Enabled = True
                gbParity.Enabled = True
                gbStopBits.Enabled = True

                ' Example: COM1 at 4800 baud, 8 data bits, no parity and one stop bit shows "COM1:
                ' 4800 8-None-One".
                tsslPortSettings.Text = MakeComSettingsString(SerialPort)
                If SerialPort.IsOpen Then
                    tsslPortState.Text = "Serial port open"
                Else
                    tsslPortState.Text = "Serial port closed"
                End If

            Case eDataType.Udp

                ' UDP, enable UDP, disable Serial
                Call ClosePortSerial()
                nudDataPortUdp.Enabled = True
                cboComPortList.Enabled = False
                gbBaud.Enabled = False
                gbDataBits.Enabled = False
                gbParity.Enabled = False
                gbStopBits.Enabled = False

                tsslPortSettings.Text = ""
                ' UDP has no serial settings to show, so the label is cleared until OpenPortUdp
                ' fills in the listening endpoint.
                tsslPortState.Text = UdpState.IsOpenString
        End Select

    End Sub

    Private Sub nudDataPortUdp_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudDataPortUdp.ValueChanged

        ' Setting the value during GetSavedSettings also raises this event, but the listener is
        ' closed then, so nothing is reopened.
        If UdpState.IsOpen Then
            ' UDP port changed and currently open, close and re-open port
            Call ClosePortUdp()
            ' The 100 ms pause gives the closed socket time to be released before a new one is
            ' bound.
            System.Threading.Thread.Sleep(100)
            Call OpenPortUdp()
        End If

    End Sub

    Private Sub InitializeTssl()


        tsslFileName.Text = CaptureFileName
        tsslLogState.Text = "Capture off"
        tsslFileName.ToolTipText = "File name of capture file"
        tsslLogState.ToolTipText = "File capture state (off, on, error)"
        tsslPortState.ToolTipText = "State of active data port"
        tsslPortSettings.ToolTipText = "Active data port settings"

    End Sub


    ' === IP/UDP ===

    Private Sub SetupRadioButtons()

        ' Every handler that reads settings takes the value from Tag: integers for baud and data
        ' bits, and enum values for parity, stop bits, mode and data type. These tags must be in
        ' place before any of those handlers run.
        rbModeHex.Tag = eTranslationMode.Hex
        rbModeNoTranslation.Tag = eTranslationMode.NoTranslation
        rbModeTranslateControlCodes.Tag = eTranslationMode.TranslateControlCodes

        rbDataSerial.Tag = eDataType.Serial
        rbDataUdp.Tag = eDataType.Udp

        rbBaud300.Tag = 300
        rbBaud600.Tag = 600
        rbBaud1200.Tag = 1200
        rbBaud2400.Tag = 2400
        rbBaud4800.Tag = 4800
        rbBaud9600.Tag = 9600
        rbBaud19200.Tag = 19200
        rbBaud38400.Tag = 38400
        rbBaud57600.Tag = 57600
        rbBaud115200.Tag = 115200

        rbDataBits6.Tag = 6
        rbDataBits7.Tag = 7
        rbDataBits8.Tag = 8

        rbStopBits1.Tag = IO.Ports.StopBits.One
        rbStopBits2.Tag = IO.Ports.StopBits.Two

        rbParityEven.Tag = IO.Ports.Parity.Even
        rbParityMark.Tag = IO.Ports.Parity.Mark
        rbParityNone.Tag = IO.Ports.Parity.None
        rbParityOdd.Tag = IO.Ports.Parity.Odd
        rbParitySpace.Tag = IO.Ports.Parity.Space

    End Sub

    Private Sub SetInitialComSettings()

        ' The defaults are 4800 baud, 8 data bits, no parity and one stop bit. If no serial ports
        ' are found, no port is selected, and SetPortSerial is not called during load.
        rbBaud4800.Checked = True
        rbParityNone.Checked = True
        rbDataBits8.Checked = True
        rbStopBits1.Checked = True
        If cboComPortList.Items.Count > 0 Then cboComPortList.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Returns the first checked RadioButton in the group, or Nothing when none is checked. Callers
    ''' read .Tag at once, so they rely on one button being checked. The exact type test skips
    ''' subclasses of RadioButton, and the child-index lookup returns the same control as cv.
    ''' </summary>
    Private Function SelectedRadioButton(ByVal gb As GroupBox) As RadioButton

        Dim cv As Control 'control variable
        For Each cv In gb.Controls
            If cv.GetType Is GetType(RadioButton) Then
                ' I'm thinking dynamic cast that returns Nothing if wrong class, eh?
                With CType(cv, RadioButton)
                    If .Checked Then Return (gb.Controls.Item(gb.Controls.GetChildIndex(cv)))
                End With
            End If
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' Used to restore saved integer settings. Checking one button unchecks its siblings in the
    ''' group, and an unmatched tag leaves the current selection unchanged.
    ''' </summary>
    Private Sub SelectRadioButtonByIntegerTag(ByVal intTag As Integer, ByVal gb As GroupBox)

        Dim cv As Control 'control variable
        For Each cv In gb.Controls
            If cv.GetType Is GetType(RadioButton) AndAlso CInt(cv.Tag) = intTag Then
                CType(cv, RadioButton).Checked = True
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' The Tag values are Objects and convert to the property types on assignment. An error, such
    ''' as an invalid port name, is shown with its full exception text, and the properties set
    ''' before it keep their new values.
    ''' </summary>
    Private Sub SetPortSerial()

        Try
            With SerialPort
                .PortName = cboComPortList.Text
                .BaudRate = SelectedRadioButton(gbBaud).Tag()
                .Parity = SelectedRadioButton(gbParity).Tag()
                .DataBits = SelectedRadioButton(gbDataBits).Tag()
                .StopBits = SelectedRadioButton(gbStopBits).Tag()
            End With
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Runs on a worker thread when a datagram arrives. It decodes the datagram, posts the text and
    ''' the sender to the UI thread with BeginInvoke, and then starts the next BeginReceive, so
    ''' listening continues one datagram at a time until the port is closed.
    ''' </summary>
    Public Sub ReceiveCallback(ByVal ar As IAsyncResult)


        ' ClosePortUdp clears IsOpen before closing the client, so the callback that closing
        ' triggers returns here without calling EndReceive.
        If Not UdpState.IsOpen Then
            ' Port closed while this was pending
            Exit Sub
        End If

        Dim receiveString As String
        ' EndReceive fills the ByRef endpoint argument with the sender's address, so after the
        ' first datagram UdpState.e holds the remote endpoint, not the local one.
        Dim receiveBytes As Byte() = UdpState.u.EndReceive(ar, UdpState.e)
        ' ASCII decoding turns any byte above 127 into '?'.
        receiveString = System.Text.Encoding.ASCII.GetString(receiveBytes)

        ' Trick to synchronize this update with the rest of the app is to tie it to the UI control
        txtRxData.BeginInvoke(New DisplayData(AddressOf updateTextBox), _
                           New Object() {receiveString})
        ' The status bar shows where the latest datagram came from, replacing the "Listening"
        ' text.
        txtRxData.BeginInvoke(New DisplayData(Sub(s) tsslPortSettings.Text = s), _
                           New Object() {"Source: " & UdpState.e.ToString()})

        UdpState.u.BeginReceive(New AsyncCallback(AddressOf ReceiveCallback), UdpState)

    End Sub

    ''' <summary>
    ''' Binds a UdpClient to all local addresses on the chosen port, then starts the receive loop.
    ''' If the bind fails, IsOpen and the button stay unchanged, and a message explains whether the
    ''' port was already in use.
    ''' </summary>
    Private Sub OpenPortUdp()

        Dim PortNumber As Integer = Convert.ToInt32(nudDataPortUdp.Value)
        UdpState.e = New Net.IPEndPoint(Net.IPAddress.Any, PortNumber)
        Try

            ' IsOpen is set before BeginReceive, so a datagram that arrives at once is not dropped
            ' by the check in ReceiveCallback.
            UdpState.u = New Net.Sockets.UdpClient(UdpState.e)
            UdpState.IsOpen = True
            UdpState.u.BeginReceive(New AsyncCallback(AddressOf ReceiveCallback), UdpState)
            btnConnect.Text = cConnectButtonLabelDisconnect

            tsslPortSettings.Text = "Listening, " & UdpState.e.ToString()
            tsslPortState.Text = UdpState.IsOpenString

        Catch ex As Net.Sockets.SocketException
            Dim Msg1, Msg2 As String
            ' AddressAlreadyInUse gets its own wording, while every other socket error shows a
            ' generic message with the port number.
            Select Case ex.ErrorCode
                Case Net.Sockets.SocketError.AddressAlreadyInUse
                    ' WINSOCK ERROR #10048
                    ' Only one usage of each socket address (protocol/network address/port) is normally permitted
                    Msg1 = "Cannot open UDP port " & PortNumber & " because it is already in use on this computer." & vbNewLine & vbNewLine
                    MsgBox(Msg1 & ex.Message & ".", MsgBoxStyle.Critical, "UDP Port Error")
                Case Else
                    Msg2 = "Cannot open UDP port: " & PortNumber & vbNewLine & vbNewLine
                    MsgBox(Msg2 & ex.Message & ".", MsgBoxStyle.Critical, "UDP Port Error")
            End Select
        Finally
        End Try

    End Sub

    ''' <summary>
    ''' Safe to call when no client was ever created, because the Close call is guarded by the
    ''' Nothing check.
    ''' </summary>
    Private Sub ClosePortUdp()

        'Close port
        UdpState.IsOpen = False
        ' IsOpen is cleared before the client is closed so that a pending ReceiveCallback sees the
        ' listener as closed and exits.
        tsslPortState.Text = UdpState.IsOpenString
        ' small sleep time just for the UDP port to rest for a little bit. it seems to need a little time to close
        System.Threading.Thread.Sleep(60)
        If UdpState.u IsNot Nothing Then UdpState.u.Close()
        btnConnect.Text = cConnectButtonLabelConnect
        tsslPortSettings.Text = ""
        UdpState.IsOpen = False

    End Sub

    Private Sub ClosePortSerial()

        ' A failed Close is reported, and the button and status then follow the port's state.
        If SerialPort.IsOpen Then
            ' Change UI then close serial port
            Try
                ' The status is updated before Close so the user sees the change while it runs;
                ' the button returns to Connect only after a successful close.
                tsslPortState.Text = "Closing serial port"
                SerialPort.Close()
                System.Threading.Thread.Sleep(60)
                btnConnect.Text = cConnectButtonLabelConnect
                tsslPortState.Text = "Serial port closed"
            Catch ex As Exception
                MsgBox("Cannot close serial port:" & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Error")
                If Not SerialPort.IsOpen Then btnConnect.Text = cConnectButtonLabelConnect
                tsslPortState.Text = If(SerialPort.IsOpen, "Serial port open", "Serial port closed")
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Uses the settings already applied by SetPortSerial. On failure, the message includes the
    ''' settings string, and the button keeps its Connect label.
    ''' </summary>
    Private Sub OpenPortSerial()

        Try
            tsslPortState.Text = "Opening serial port"
            SerialPort.Open()
            btnConnect.Text = cConnectButtonLabelDisconnect
            tsslPortState.Text = "Serial port open"
        Catch ex As System.Exception
            MsgBox("Cannot open serial port:" & vbNewLine & vbNewLine & MakeComSettingsString(SerialPort) & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Error")
            tsslPortState.Text = "Serial port closed"
        End Try

    End Sub

    Private Function MakeComSettingsString(ByVal sp As IO.Ports.SerialPort) As String

        With sp
            Return .PortName & ": " & .BaudRate.ToString & " " & .DataBits.ToString & "-" & .Parity.ToString & "-" & .StopBits.ToString
        End With

    End Function

    ''' <summary>
    ''' Runs on the SerialPort's worker thread. ReadExisting takes whatever text is buffered, so one
    ''' line of input may arrive in several calls.
    ''' </summary>
    Private Sub SerialPort_DataReceived(ByVal sender As Object, ByVal e As IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        ' Displays data received by the serial port, updating the output window.
        Dim receiveString As String = SerialPort.ReadExisting

        ' Trick to synchronize this update with the rest of the app is to tie it to the UI control
        txtRxData.BeginInvoke(New DisplayData(AddressOf updateTextBox), _
                           New Object() {receiveString})

    End Sub

    ''' <summary>
    ''' Runs on the UI thread through BeginInvoke. The screen receives the translated text, but the
    ''' capture file receives the untranslated string with its timestamp.
    ''' </summary>
    Public Sub updateTextBox(ByVal s As String)
        ' Once invoked by the data provider, this method puts data into the output window.

        Dim OutputString As String

        ' The timestamp is added to each received chunk, not to each line, so a chunk that holds
        ' several lines gets one stamp.
        OutputString = MakeTimestring() & s

        With txtRxData
            ' If the window contains too much data, delete the oldest data.
            If .Text.Length > 8196 Then
                ' Example: at 9000 characters the first 4096 are dropped, leaving 4904 before the
                ' new text is added. The box therefore stays near this size without growing.
                .Text = .Text.Remove(0, 4096)
            End If

            ' Append the recently read data to the end of the output window.
            .AppendText(Translate(OutputString))
            .ScrollToCaret()
        End With

        If DoCaptureFile Then
            ' A failed write has already cleared DoCaptureFile inside WriteStringToFile, so
            ' capture stops, and the label shows the error state.
            If Not WriteStringToFile(OutputString, CaptureFileName, True) Then
                ' depending on the write status, stop captureing to file
                tsslLogState.Text = "Capture error"
            End If

        End If

    End Sub
    ''' <summary>
    ''' Returns an empty string when timestamps are off. Otherwise it returns the formatted current
    ''' time followed by TimestampTermination.
    ''' </summary>
    Private Function MakeTimestring() As String

        If DoTimestamp Then
            Dim fractstring As String
            ' A format wrapped in angle brackets names a special mode instead of a date pattern.
            ' Example: "<DecimalYearDay>" yields "DECIMALYEARDAY". "<None>" and any unknown name
            ' give only the termination.
            If InStr(TimestampFormat, "<") = 1 Then
                Dim s As String = UCase(Mid(TimestampFormat, 2, TimestampFormat.Length - 2))
                Select Case s
                    Case "DECIMALYEARDAY" : Return Format(YearDay, "0.0000000") & TimestampTermination
                    Case "NONE" : Return "" & TimestampTermination
                    Case Else : Return "" & TimestampTermination
                End Select
            ElseIf TimestampFractionalSeconds And (InStr(TimestampFormat, "ss") > 0) Then
                ' ".ff" adds hundredths of a second, and only when the pattern shows seconds.
                ' Example: "HH:mm:ss" becomes "HH:mm:ss.ff", which gives something like
                ' "14:03:07.42".
                fractstring = ".ff"
            Else
                fractstring = ""
            End If
            Return Now().ToString(TimestampFormat & fractstring) & TimestampTermination
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Counts days from the start of the year, plus the fraction of the current day. Example:
    ''' 06:00:00 on 1 February gives 32 + 0.25 = 32.25, which is formatted as "32.2500000".
    ''' </summary>
    Private Function YearDay() As Double

        Dim n As Date = Now()
        Return n.DayOfYear + (n.Hour / 24) + (n.Minute / 1440) + (n.Second / 86400)

    End Function

    ''' <summary>
    ''' The result starts empty, so an unexpected mode returns an empty string after the message and
    ''' the serial close.
    ''' </summary>
    Private Function Translate(ByVal s As String) As String

        Translate = ""

        Select Case TranslationMode
            Case eTranslationMode.NoTranslation

                Translate = s

            Case eTranslationMode.TranslateControlCodes

                Translate = s
                'http://unicode-table.com/en/blocks/control-pictures/
                For c As Integer = 0 To 31
                    ' Each control code from 0 to 31 becomes the Unicode control picture at U+2400
                    ' plus its code. Example: a carriage return (13) becomes U+240D, so the text
                    ' no longer breaks onto a new line.
                    Translate = Translate.Replace(Chr(c), ChrW(&H2400 + c))
                Next c
                ' DEL (127) is not in the 0–31 range, so it is mapped to its own symbol, U+2421.
                Translate = Translate.Replace(Chr(127), ChrW(&H2421))

            Case eTranslationMode.Hex

                Dim c As Char
                For Each c In s
                    ' Each character becomes its code in hex, padded to at least two digits and
                    ' followed by a space. Example: "A" followed by a carriage return gives "41 0D
                    ' ".
                    Translate = Translate & Hex(Asc(c)).PadLeft(2, "0") & " "
                Next c

            Case Else
                MsgBox("Programmer error, no Mode selected")
                Call ClosePortSerial()
        End Select

    End Function

    Private Sub ApplyFont()
        txtRxData.Font = FontDialog1.Font
        txtRxData.ForeColor = FontDialog1.Color
    End Sub


    ''' <summary>
    ''' Called once from Form1_Load after the defaults are set, so each saved value replaces a
    ''' default.
    ''' </summary>
    Private Sub GetSavedSettings()

        ' location
        Me.Location = My.Settings.MainFormLocation
        ' size
        If My.Settings.MainFormSize.Width < MinimumSize.Width Then
            ' A saved width below the minimum is replaced by the right edge of the stop-bits group
            ' plus a margin equal to the combo box's left offset.
            Me.Width = gbStopBits.Left + gbStopBits.Width + cboComPortList.Left
        Else
            Me.Width = My.Settings.MainFormSize.Width
        End If
        Me.Height = My.Settings.MainFormSize.Height

        ' window font
        txtRxData.Font = My.Settings.OutputFont
        txtRxData.ForeColor = My.Settings.OutputFontColor
        txtRxData.BackColor = My.Settings.OutputWindowColor
        ' The saved UDP port is applied only when it falls within the numeric control's range;
        ' otherwise the control keeps its designer value.
        If (nudDataPortUdp.Minimum <= My.Settings.PortSettingUdpPort) And (nudDataPortUdp.Maximum >= My.Settings.PortSettingUdpPort) Then
            nudDataPortUdp.Value = My.Settings.PortSettingUdpPort
        End If
        ' A saved format that is no longer in the list falls back to the first entry.
        If TimestampFormatList.Items.Contains(My.Settings.TimestampFormat) Then
            TimestampFormat = My.Settings.TimestampFormat
        Else
            TimestampFormat = TimestampFormatList.Items(0)
        End If
        ' The termination is saved wrapped between two copies of cBugFixStr, so a value that is
        ' empty or made only of spaces or line breaks is stored with visible text on both sides.
        ' Every copy of the marker is removed on load.
        TimestampTermination = Replace(My.Settings.TimestampTermination, cBugFixStr, "")
        TimestampFractionalSeconds = My.Settings.TimestampFractionalSeconds


        DoTimestamp = My.Settings.DoTimestamp
        ckbTimestamp.Checked = DoTimestamp


        ' The saved integer is matched against the eDataType tags set in SetupRadioButtons.
        SelectRadioButtonByIntegerTag(My.Settings.PortSettingDataType, gbData)

    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        Try
            ' Errors while closing are ignored, so closing the form always continues on to saving
            ' settings.
            If SerialPort.IsOpen Then SerialPort.Close()
        Catch
        End Try
        ' UDP ... doesn't need to be closed


        Try
            My.Settings.MainFormSize = Me.Size
            My.Settings.MainFormLocation = Me.Location
            ' window font
            My.Settings.OutputFont = txtRxData.Font
            My.Settings.OutputFontColor = txtRxData.ForeColor
            My.Settings.OutputWindowColor = txtRxData.BackColor
            ' port type (serial/UDP)
            My.Settings.PortSettingUdpPort = Convert.ToInt32(nudDataPortUdp.Value)
            ' Stores the numeric eDataType value that GetSavedSettings gives to
            ' SelectRadioButtonByIntegerTag.
            My.Settings.PortSettingDataType = CInt(SelectedRadioButton(gbData).Tag)
            ' Timestamp
            My.Settings.TimestampFormat = TimestampFormat
            ' This is the wrapping that GetSavedSettings removes on load.
            My.Settings.TimestampTermination = cBugFixStr & TimestampTermination & cBugFixStr
            My.Settings.DoTimestamp = ckbTimestamp.Checked
            My.Settings.TimestampFractionalSeconds = TimestampFractionalSeconds

            ' now save it
            My.Settings.Save()
        Catch ex As Exception
            ' Bail out one more time, no more ideas if it is broke
        End Try

    End Sub


    ''' <summary>
    ''' Opens, writes and closes the file on every call, so the capture file is never held open
    ''' between chunks. Any failure shows a message and returns False; an open or write failure also
    ''' clears DoCaptureFile.
    ''' </summary>
    Private Function WriteStringToFile(ByVal s As String, ByVal FileName As String, ByVal Append As Boolean) As Boolean
        'returns true is successful, false if not

        Dim success As Boolean = True
        Try
            ' With Append False the file is truncated, and with True it is created if missing or
            ' extended.
            Dim writer As New IO.StreamWriter(FileName, Append)
            Try
                writer.Write(s)
            Catch ex1 As Exception
                success = False
                DoCaptureFile = False
                MsgBox("Can't write to file." & vbNewLine & vbNewLine & ex1.Message, MsgBoxStyle.Exclamation, "File Error")
            Finally
                Try
                    writer.Close()
                Catch ex3 As Exception
                    success = False
                    MsgBox("Error writing file." & vbNewLine & vbNewLine & ex3.Message, MsgBoxStyle.Exclamation, "File Error")
                End Try
            End Try

            ' This returns before the outer Finally and covers both the success case and a failed
            ' write or close; the final Return is reached only when opening the file fails.
            Return success

        Catch ex2 As Exception
            success = False
            DoCaptureFile = False
            MsgBox("Can't open file." & vbNewLine & vbNewLine & ex2.Message, MsgBoxStyle.Exclamation, "File Error")
        Finally

        End Try

        Return success

    End Function

    ''' <summary>
    ''' Uses the form's default instance, so repeated clicks bring the same window to the front
    ''' instead of opening another one.
    ''' </summary>
    Private Sub tsmiTimestampFormat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiTimestampFormat.Click
        frmTimestampFormat.Show()
        frmTimestampFormat.BringToFront()
    End Sub


End Class
