<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsslPortState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslPortSettings = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslLogState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslFileName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.tsmiFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaptureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartAppendToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartOverwriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiConfigure = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiConfigureFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmiConfigureWindowColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiTimestampFormat = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.nudDataPortUdp = New System.Windows.Forms.NumericUpDown()
        Me.gbData = New System.Windows.Forms.GroupBox()
        Me.ckbTimestamp = New System.Windows.Forms.CheckBox()
        Me.rbDataUdp = New System.Windows.Forms.RadioButton()
        Me.rbDataSerial = New System.Windows.Forms.RadioButton()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbMode = New System.Windows.Forms.GroupBox()
        Me.rbModeHex = New System.Windows.Forms.RadioButton()
        Me.rbModeTranslateControlCodes = New System.Windows.Forms.RadioButton()
        Me.rbModeNoTranslation = New System.Windows.Forms.RadioButton()
        Me.gbStopBits = New System.Windows.Forms.GroupBox()
        Me.rbStopBits2 = New System.Windows.Forms.RadioButton()
        Me.rbStopBits1 = New System.Windows.Forms.RadioButton()
        Me.gbDataBits = New System.Windows.Forms.GroupBox()
        Me.rbDataBits8 = New System.Windows.Forms.RadioButton()
        Me.rbDataBits7 = New System.Windows.Forms.RadioButton()
        Me.rbDataBits6 = New System.Windows.Forms.RadioButton()
        Me.gbParity = New System.Windows.Forms.GroupBox()
        Me.rbParityMark = New System.Windows.Forms.RadioButton()
        Me.rbParityEven = New System.Windows.Forms.RadioButton()
        Me.rbParityOdd = New System.Windows.Forms.RadioButton()
        Me.rbParitySpace = New System.Windows.Forms.RadioButton()
        Me.rbParityNone = New System.Windows.Forms.RadioButton()
        Me.cboComPortList = New System.Windows.Forms.ComboBox()
        Me.gbBaud = New System.Windows.Forms.GroupBox()
        Me.rbBaud115200 = New System.Windows.Forms.RadioButton()
        Me.rbBaud600 = New System.Windows.Forms.RadioButton()
        Me.rbBaud57600 = New System.Windows.Forms.RadioButton()
        Me.rbBaud38400 = New System.Windows.Forms.RadioButton()
        Me.rbBaud19200 = New System.Windows.Forms.RadioButton()
        Me.rbBaud4800 = New System.Windows.Forms.RadioButton()
        Me.rbBaud9600 = New System.Windows.Forms.RadioButton()
        Me.rbBaud2400 = New System.Windows.Forms.RadioButton()
        Me.rbBaud1200 = New System.Windows.Forms.RadioButton()
        Me.rbBaud300 = New System.Windows.Forms.RadioButton()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.txtRxData = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        CType(Me.nudDataPortUdp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbData.SuspendLayout()
        Me.gbMode.SuspendLayout()
        Me.gbStopBits.SuspendLayout()
        Me.gbDataBits.SuspendLayout()
        Me.gbParity.SuspendLayout()
        Me.gbBaud.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort
        '
        Me.SerialPort.DtrEnable = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslPortState, Me.tsslPortSettings, Me.tsslLogState, Me.tsslFileName})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 477)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 13, 0)
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(935, 30)
        Me.StatusStrip1.TabIndex = 5
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslPortState
        '
        Me.tsslPortState.AutoSize = False
        Me.tsslPortState.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslPortState.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslPortState.Name = "tsslPortState"
        Me.tsslPortState.Size = New System.Drawing.Size(150, 25)
        Me.tsslPortState.Text = "Port state"
        '
        'tsslPortSettings
        '
        Me.tsslPortSettings.AutoSize = False
        Me.tsslPortSettings.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslPortSettings.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslPortSettings.Name = "tsslPortSettings"
        Me.tsslPortSettings.Size = New System.Drawing.Size(205, 25)
        Me.tsslPortSettings.Text = "Port settings"
        '
        'tsslLogState
        '
        Me.tsslLogState.AutoSize = False
        Me.tsslLogState.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslLogState.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslLogState.Name = "tsslLogState"
        Me.tsslLogState.Size = New System.Drawing.Size(150, 25)
        Me.tsslLogState.Text = "Log state"
        '
        'tsslFileName
        '
        Me.tsslFileName.AutoSize = False
        Me.tsslFileName.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslFileName.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslFileName.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslFileName.Name = "tsslFileName"
        Me.tsslFileName.Size = New System.Drawing.Size(416, 25)
        Me.tsslFileName.Spring = True
        Me.tsslFileName.Text = "tsslFileName"
        Me.tsslFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tsslFileName.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'FontDialog1
        '
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowApply = True
        Me.FontDialog1.ShowColor = True
        Me.FontDialog1.ShowHelp = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiFile, Me.tsmiConfigure, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.MenuStrip1.Size = New System.Drawing.Size(935, 26)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'tsmiFile
        '
        Me.tsmiFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaptureToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.tsmiFile.Name = "tsmiFile"
        Me.tsmiFile.Size = New System.Drawing.Size(40, 22)
        Me.tsmiFile.Text = "&File"
        '
        'CaptureToolStripMenuItem
        '
        Me.CaptureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartAppendToolStripMenuItem, Me.StartOverwriteToolStripMenuItem, Me.StopToolStripMenuItem, Me.SetFileToolStripMenuItem})
        Me.CaptureToolStripMenuItem.Name = "CaptureToolStripMenuItem"
        Me.CaptureToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CaptureToolStripMenuItem.Text = "&Capture"
        '
        'StartAppendToolStripMenuItem
        '
        Me.StartAppendToolStripMenuItem.Name = "StartAppendToolStripMenuItem"
        Me.StartAppendToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.StartAppendToolStripMenuItem.Text = "Start &Append"
        '
        'StartOverwriteToolStripMenuItem
        '
        Me.StartOverwriteToolStripMenuItem.Name = "StartOverwriteToolStripMenuItem"
        Me.StartOverwriteToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.StartOverwriteToolStripMenuItem.Text = "Start &Overwrite"
        '
        'StopToolStripMenuItem
        '
        Me.StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        Me.StopToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.StopToolStripMenuItem.Text = "&Stop"
        '
        'SetFileToolStripMenuItem
        '
        Me.SetFileToolStripMenuItem.Name = "SetFileToolStripMenuItem"
        Me.SetFileToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SetFileToolStripMenuItem.Text = "Set &File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ExitToolStripMenuItem.Text = "&Exit"
        '
        'tsmiConfigure
        '
        Me.tsmiConfigure.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiConfigureFont, Me.TsmiConfigureWindowColorToolStripMenuItem, Me.tsmiTimestampFormat})
        Me.tsmiConfigure.Name = "tsmiConfigure"
        Me.tsmiConfigure.Size = New System.Drawing.Size(81, 22)
        Me.tsmiConfigure.Text = "&Configure"
        '
        'tsmiConfigureFont
        '
        Me.tsmiConfigureFont.Name = "tsmiConfigureFont"
        Me.tsmiConfigureFont.Size = New System.Drawing.Size(232, 22)
        Me.tsmiConfigureFont.Text = "&Font..."
        '
        'TsmiConfigureWindowColorToolStripMenuItem
        '
        Me.TsmiConfigureWindowColorToolStripMenuItem.Name = "TsmiConfigureWindowColorToolStripMenuItem"
        Me.TsmiConfigureWindowColorToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.TsmiConfigureWindowColorToolStripMenuItem.Text = "&Window Color..."
        '
        'tsmiTimestampFormat
        '
        Me.tsmiTimestampFormat.Name = "tsmiTimestampFormat"
        Me.tsmiTimestampFormat.Size = New System.Drawing.Size(232, 22)
        Me.tsmiTimestampFormat.Text = "&Timestamp Format..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(48, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'pnlControls
        '
        Me.pnlControls.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.nudDataPortUdp)
        Me.pnlControls.Controls.Add(Me.gbData)
        Me.pnlControls.Controls.Add(Me.btnClear)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.gbMode)
        Me.pnlControls.Controls.Add(Me.gbStopBits)
        Me.pnlControls.Controls.Add(Me.gbDataBits)
        Me.pnlControls.Controls.Add(Me.gbParity)
        Me.pnlControls.Controls.Add(Me.cboComPortList)
        Me.pnlControls.Controls.Add(Me.gbBaud)
        Me.pnlControls.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlControls.Location = New System.Drawing.Point(0, 26)
        Me.pnlControls.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(935, 202)
        Me.pnlControls.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(308, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 17)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "UDP Port"
        '
        'nudDataPortUdp
        '
        Me.nudDataPortUdp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudDataPortUdp.Location = New System.Drawing.Point(308, 95)
        Me.nudDataPortUdp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.nudDataPortUdp.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudDataPortUdp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudDataPortUdp.Name = "nudDataPortUdp"
        Me.nudDataPortUdp.Size = New System.Drawing.Size(104, 22)
        Me.nudDataPortUdp.TabIndex = 21
        Me.nudDataPortUdp.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'gbData
        '
        Me.gbData.Controls.Add(Me.ckbTimestamp)
        Me.gbData.Controls.Add(Me.rbDataUdp)
        Me.gbData.Controls.Add(Me.rbDataSerial)
        Me.gbData.Controls.Add(Me.btnConnect)
        Me.gbData.Location = New System.Drawing.Point(24, 16)
        Me.gbData.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbData.Name = "gbData"
        Me.gbData.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbData.Size = New System.Drawing.Size(120, 167)
        Me.gbData.TabIndex = 20
        Me.gbData.TabStop = False
        Me.gbData.Text = "Data"
        '
        'ckbTimestamp
        '
        Me.ckbTimestamp.AutoSize = True
        Me.ckbTimestamp.Location = New System.Drawing.Point(14, 89)
        Me.ckbTimestamp.Name = "ckbTimestamp"
        Me.ckbTimestamp.Size = New System.Drawing.Size(99, 21)
        Me.ckbTimestamp.TabIndex = 18
        Me.ckbTimestamp.Text = "Timestamp"
        Me.ckbTimestamp.UseVisualStyleBackColor = True
        '
        'rbDataUdp
        '
        Me.rbDataUdp.AutoSize = True
        Me.rbDataUdp.Location = New System.Drawing.Point(20, 53)
        Me.rbDataUdp.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDataUdp.Name = "rbDataUdp"
        Me.rbDataUdp.Size = New System.Drawing.Size(58, 21)
        Me.rbDataUdp.TabIndex = 13
        Me.rbDataUdp.TabStop = True
        Me.rbDataUdp.Text = "UDP"
        Me.rbDataUdp.UseVisualStyleBackColor = True
        '
        'rbDataSerial
        '
        Me.rbDataSerial.AutoSize = True
        Me.rbDataSerial.Location = New System.Drawing.Point(20, 28)
        Me.rbDataSerial.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDataSerial.Name = "rbDataSerial"
        Me.rbDataSerial.Size = New System.Drawing.Size(65, 21)
        Me.rbDataSerial.TabIndex = 12
        Me.rbDataSerial.TabStop = True
        Me.rbDataSerial.Text = "Serial"
        Me.rbDataSerial.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(9, 119)
        Me.btnConnect.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(104, 39)
        Me.btnConnect.TabIndex = 17
        Me.btnConnect.Text = "btnConnect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(308, 137)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(104, 39)
        Me.btnClear.TabIndex = 19
        Me.btnClear.Text = "Clear Screen"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(308, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Serial Port"
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.rbModeHex)
        Me.gbMode.Controls.Add(Me.rbModeTranslateControlCodes)
        Me.gbMode.Controls.Add(Me.rbModeNoTranslation)
        Me.gbMode.Location = New System.Drawing.Point(160, 16)
        Me.gbMode.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbMode.Size = New System.Drawing.Size(120, 167)
        Me.gbMode.TabIndex = 18
        Me.gbMode.TabStop = False
        Me.gbMode.Text = "Display Mode"
        '
        'rbModeHex
        '
        Me.rbModeHex.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbModeHex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbModeHex.Location = New System.Drawing.Point(10, 119)
        Me.rbModeHex.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbModeHex.Name = "rbModeHex"
        Me.rbModeHex.Size = New System.Drawing.Size(104, 39)
        Me.rbModeHex.TabIndex = 4
        Me.rbModeHex.Text = "Hex"
        Me.rbModeHex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbModeHex.UseVisualStyleBackColor = True
        '
        'rbModeTranslateControlCodes
        '
        Me.rbModeTranslateControlCodes.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbModeTranslateControlCodes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbModeTranslateControlCodes.Location = New System.Drawing.Point(8, 71)
        Me.rbModeTranslateControlCodes.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbModeTranslateControlCodes.Name = "rbModeTranslateControlCodes"
        Me.rbModeTranslateControlCodes.Size = New System.Drawing.Size(104, 39)
        Me.rbModeTranslateControlCodes.TabIndex = 3
        Me.rbModeTranslateControlCodes.Text = "    Translate Control Codes"
        Me.rbModeTranslateControlCodes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbModeTranslateControlCodes.UseVisualStyleBackColor = True
        '
        'rbModeNoTranslation
        '
        Me.rbModeNoTranslation.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbModeNoTranslation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbModeNoTranslation.Location = New System.Drawing.Point(8, 25)
        Me.rbModeNoTranslation.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbModeNoTranslation.Name = "rbModeNoTranslation"
        Me.rbModeNoTranslation.Size = New System.Drawing.Size(104, 39)
        Me.rbModeNoTranslation.TabIndex = 2
        Me.rbModeNoTranslation.Text = "       No Translation"
        Me.rbModeNoTranslation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbModeNoTranslation.UseVisualStyleBackColor = True
        '
        'gbStopBits
        '
        Me.gbStopBits.Controls.Add(Me.rbStopBits2)
        Me.gbStopBits.Controls.Add(Me.rbStopBits1)
        Me.gbStopBits.Location = New System.Drawing.Point(825, 16)
        Me.gbStopBits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbStopBits.Name = "gbStopBits"
        Me.gbStopBits.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbStopBits.Size = New System.Drawing.Size(88, 96)
        Me.gbStopBits.TabIndex = 15
        Me.gbStopBits.TabStop = False
        Me.gbStopBits.Text = "Stop Bits"
        '
        'rbStopBits2
        '
        Me.rbStopBits2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbStopBits2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbStopBits2.Location = New System.Drawing.Point(16, 57)
        Me.rbStopBits2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbStopBits2.Name = "rbStopBits2"
        Me.rbStopBits2.Size = New System.Drawing.Size(59, 21)
        Me.rbStopBits2.TabIndex = 14
        Me.rbStopBits2.Text = "2"
        Me.rbStopBits2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbStopBits2.UseVisualStyleBackColor = True
        '
        'rbStopBits1
        '
        Me.rbStopBits1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbStopBits1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbStopBits1.Location = New System.Drawing.Point(16, 32)
        Me.rbStopBits1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbStopBits1.Name = "rbStopBits1"
        Me.rbStopBits1.Size = New System.Drawing.Size(59, 21)
        Me.rbStopBits1.TabIndex = 12
        Me.rbStopBits1.Text = "1"
        Me.rbStopBits1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbStopBits1.UseVisualStyleBackColor = True
        '
        'gbDataBits
        '
        Me.gbDataBits.Controls.Add(Me.rbDataBits8)
        Me.gbDataBits.Controls.Add(Me.rbDataBits7)
        Me.gbDataBits.Controls.Add(Me.rbDataBits6)
        Me.gbDataBits.Location = New System.Drawing.Point(721, 16)
        Me.gbDataBits.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbDataBits.Name = "gbDataBits"
        Me.gbDataBits.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbDataBits.Size = New System.Drawing.Size(88, 121)
        Me.gbDataBits.TabIndex = 14
        Me.gbDataBits.TabStop = False
        Me.gbDataBits.Text = "Data Bits"
        '
        'rbDataBits8
        '
        Me.rbDataBits8.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDataBits8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbDataBits8.Location = New System.Drawing.Point(16, 80)
        Me.rbDataBits8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDataBits8.Name = "rbDataBits8"
        Me.rbDataBits8.Size = New System.Drawing.Size(59, 21)
        Me.rbDataBits8.TabIndex = 14
        Me.rbDataBits8.Text = "8"
        Me.rbDataBits8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbDataBits8.UseVisualStyleBackColor = True
        '
        'rbDataBits7
        '
        Me.rbDataBits7.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDataBits7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbDataBits7.Location = New System.Drawing.Point(16, 57)
        Me.rbDataBits7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDataBits7.Name = "rbDataBits7"
        Me.rbDataBits7.Size = New System.Drawing.Size(59, 21)
        Me.rbDataBits7.TabIndex = 13
        Me.rbDataBits7.Text = "7"
        Me.rbDataBits7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbDataBits7.UseVisualStyleBackColor = True
        '
        'rbDataBits6
        '
        Me.rbDataBits6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbDataBits6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbDataBits6.Location = New System.Drawing.Point(16, 32)
        Me.rbDataBits6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbDataBits6.Name = "rbDataBits6"
        Me.rbDataBits6.Size = New System.Drawing.Size(59, 21)
        Me.rbDataBits6.TabIndex = 12
        Me.rbDataBits6.Text = "6"
        Me.rbDataBits6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbDataBits6.UseVisualStyleBackColor = True
        '
        'gbParity
        '
        Me.gbParity.Controls.Add(Me.rbParityMark)
        Me.gbParity.Controls.Add(Me.rbParityEven)
        Me.gbParity.Controls.Add(Me.rbParityOdd)
        Me.gbParity.Controls.Add(Me.rbParitySpace)
        Me.gbParity.Controls.Add(Me.rbParityNone)
        Me.gbParity.Location = New System.Drawing.Point(617, 16)
        Me.gbParity.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbParity.Name = "gbParity"
        Me.gbParity.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbParity.Size = New System.Drawing.Size(88, 167)
        Me.gbParity.TabIndex = 13
        Me.gbParity.TabStop = False
        Me.gbParity.Text = "Parity"
        '
        'rbParityMark
        '
        Me.rbParityMark.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbParityMark.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbParityMark.Location = New System.Drawing.Point(16, 128)
        Me.rbParityMark.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbParityMark.Name = "rbParityMark"
        Me.rbParityMark.Size = New System.Drawing.Size(59, 21)
        Me.rbParityMark.TabIndex = 15
        Me.rbParityMark.Text = "Mark"
        Me.rbParityMark.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbParityMark.UseVisualStyleBackColor = True
        '
        'rbParityEven
        '
        Me.rbParityEven.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbParityEven.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbParityEven.Location = New System.Drawing.Point(16, 103)
        Me.rbParityEven.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbParityEven.Name = "rbParityEven"
        Me.rbParityEven.Size = New System.Drawing.Size(59, 21)
        Me.rbParityEven.TabIndex = 14
        Me.rbParityEven.Text = "Even"
        Me.rbParityEven.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbParityEven.UseVisualStyleBackColor = True
        '
        'rbParityOdd
        '
        Me.rbParityOdd.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbParityOdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbParityOdd.Location = New System.Drawing.Point(16, 80)
        Me.rbParityOdd.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbParityOdd.Name = "rbParityOdd"
        Me.rbParityOdd.Size = New System.Drawing.Size(59, 21)
        Me.rbParityOdd.TabIndex = 13
        Me.rbParityOdd.Text = "Odd"
        Me.rbParityOdd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbParityOdd.UseVisualStyleBackColor = True
        '
        'rbParitySpace
        '
        Me.rbParitySpace.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbParitySpace.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbParitySpace.Location = New System.Drawing.Point(16, 57)
        Me.rbParitySpace.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbParitySpace.Name = "rbParitySpace"
        Me.rbParitySpace.Size = New System.Drawing.Size(59, 21)
        Me.rbParitySpace.TabIndex = 12
        Me.rbParitySpace.Text = "Space"
        Me.rbParitySpace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbParitySpace.UseVisualStyleBackColor = True
        '
        'rbParityNone
        '
        Me.rbParityNone.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbParityNone.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbParityNone.Location = New System.Drawing.Point(16, 32)
        Me.rbParityNone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbParityNone.Name = "rbParityNone"
        Me.rbParityNone.Size = New System.Drawing.Size(59, 21)
        Me.rbParityNone.TabIndex = 11
        Me.rbParityNone.TabStop = True
        Me.rbParityNone.Text = "None"
        Me.rbParityNone.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbParityNone.UseVisualStyleBackColor = True
        '
        'cboComPortList
        '
        Me.cboComPortList.FormattingEnabled = True
        Me.cboComPortList.Location = New System.Drawing.Point(308, 41)
        Me.cboComPortList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cboComPortList.Name = "cboComPortList"
        Me.cboComPortList.Size = New System.Drawing.Size(104, 24)
        Me.cboComPortList.TabIndex = 11
        '
        'gbBaud
        '
        Me.gbBaud.Controls.Add(Me.rbBaud115200)
        Me.gbBaud.Controls.Add(Me.rbBaud600)
        Me.gbBaud.Controls.Add(Me.rbBaud57600)
        Me.gbBaud.Controls.Add(Me.rbBaud38400)
        Me.gbBaud.Controls.Add(Me.rbBaud19200)
        Me.gbBaud.Controls.Add(Me.rbBaud4800)
        Me.gbBaud.Controls.Add(Me.rbBaud9600)
        Me.gbBaud.Controls.Add(Me.rbBaud2400)
        Me.gbBaud.Controls.Add(Me.rbBaud1200)
        Me.gbBaud.Controls.Add(Me.rbBaud300)
        Me.gbBaud.Location = New System.Drawing.Point(441, 16)
        Me.gbBaud.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbBaud.Name = "gbBaud"
        Me.gbBaud.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.gbBaud.Size = New System.Drawing.Size(160, 167)
        Me.gbBaud.TabIndex = 12
        Me.gbBaud.TabStop = False
        Me.gbBaud.Text = "Baud"
        '
        'rbBaud115200
        '
        Me.rbBaud115200.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud115200.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud115200.Location = New System.Drawing.Point(88, 128)
        Me.rbBaud115200.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud115200.Name = "rbBaud115200"
        Me.rbBaud115200.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud115200.TabIndex = 10
        Me.rbBaud115200.Text = "115200"
        Me.rbBaud115200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud115200.UseVisualStyleBackColor = True
        '
        'rbBaud600
        '
        Me.rbBaud600.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud600.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud600.Location = New System.Drawing.Point(16, 57)
        Me.rbBaud600.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud600.Name = "rbBaud600"
        Me.rbBaud600.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud600.TabIndex = 2
        Me.rbBaud600.Text = "600"
        Me.rbBaud600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud600.UseVisualStyleBackColor = True
        '
        'rbBaud57600
        '
        Me.rbBaud57600.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud57600.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud57600.Location = New System.Drawing.Point(88, 103)
        Me.rbBaud57600.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud57600.Name = "rbBaud57600"
        Me.rbBaud57600.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud57600.TabIndex = 9
        Me.rbBaud57600.Text = "57600"
        Me.rbBaud57600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud57600.UseVisualStyleBackColor = True
        '
        'rbBaud38400
        '
        Me.rbBaud38400.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud38400.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud38400.Location = New System.Drawing.Point(88, 80)
        Me.rbBaud38400.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud38400.Name = "rbBaud38400"
        Me.rbBaud38400.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud38400.TabIndex = 8
        Me.rbBaud38400.Text = "38400"
        Me.rbBaud38400.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud38400.UseVisualStyleBackColor = True
        '
        'rbBaud19200
        '
        Me.rbBaud19200.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud19200.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud19200.Location = New System.Drawing.Point(88, 57)
        Me.rbBaud19200.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud19200.Name = "rbBaud19200"
        Me.rbBaud19200.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud19200.TabIndex = 7
        Me.rbBaud19200.Text = "19200"
        Me.rbBaud19200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud19200.UseVisualStyleBackColor = True
        '
        'rbBaud4800
        '
        Me.rbBaud4800.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud4800.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud4800.Location = New System.Drawing.Point(16, 128)
        Me.rbBaud4800.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud4800.Name = "rbBaud4800"
        Me.rbBaud4800.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud4800.TabIndex = 5
        Me.rbBaud4800.Text = "4800"
        Me.rbBaud4800.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud4800.UseVisualStyleBackColor = True
        '
        'rbBaud9600
        '
        Me.rbBaud9600.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud9600.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud9600.Location = New System.Drawing.Point(88, 32)
        Me.rbBaud9600.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud9600.Name = "rbBaud9600"
        Me.rbBaud9600.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud9600.TabIndex = 6
        Me.rbBaud9600.Text = "9600"
        Me.rbBaud9600.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud9600.UseVisualStyleBackColor = True
        '
        'rbBaud2400
        '
        Me.rbBaud2400.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud2400.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud2400.Location = New System.Drawing.Point(16, 103)
        Me.rbBaud2400.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud2400.Name = "rbBaud2400"
        Me.rbBaud2400.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud2400.TabIndex = 4
        Me.rbBaud2400.Text = "2400"
        Me.rbBaud2400.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud2400.UseVisualStyleBackColor = True
        '
        'rbBaud1200
        '
        Me.rbBaud1200.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud1200.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud1200.Location = New System.Drawing.Point(16, 80)
        Me.rbBaud1200.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud1200.Name = "rbBaud1200"
        Me.rbBaud1200.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud1200.TabIndex = 3
        Me.rbBaud1200.Text = "1200"
        Me.rbBaud1200.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud1200.UseVisualStyleBackColor = True
        '
        'rbBaud300
        '
        Me.rbBaud300.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbBaud300.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbBaud300.Location = New System.Drawing.Point(16, 32)
        Me.rbBaud300.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rbBaud300.Name = "rbBaud300"
        Me.rbBaud300.Size = New System.Drawing.Size(59, 21)
        Me.rbBaud300.TabIndex = 1
        Me.rbBaud300.Text = "300"
        Me.rbBaud300.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbBaud300.UseVisualStyleBackColor = True
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        Me.ColorDialog1.Color = System.Drawing.Color.White
        Me.ColorDialog1.FullOpen = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.OverwritePrompt = False
        '
        'txtRxData
        '
        Me.txtRxData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtRxData.Font = New System.Drawing.Font("Lucida Sans Unicode", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRxData.Location = New System.Drawing.Point(0, 0)
        Me.txtRxData.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtRxData.Multiline = True
        Me.txtRxData.Name = "txtRxData"
        Me.txtRxData.ReadOnly = True
        Me.txtRxData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRxData.Size = New System.Drawing.Size(935, 249)
        Me.txtRxData.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtRxData)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 228)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(935, 249)
        Me.Panel1.TabIndex = 12
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(935, 507)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlControls)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmMain"
        Me.Text = "Form1"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        CType(Me.nudDataPortUdp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbData.ResumeLayout(False)
        Me.gbData.PerformLayout()
        Me.gbMode.ResumeLayout(False)
        Me.gbStopBits.ResumeLayout(False)
        Me.gbDataBits.ResumeLayout(False)
        Me.gbParity.ResumeLayout(False)
        Me.gbBaud.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort As System.IO.Ports.SerialPort
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslPortSettings As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents gbStopBits As System.Windows.Forms.GroupBox
    Friend WithEvents rbStopBits2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbStopBits1 As System.Windows.Forms.RadioButton
    Friend WithEvents gbDataBits As System.Windows.Forms.GroupBox
    Friend WithEvents rbDataBits8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDataBits7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDataBits6 As System.Windows.Forms.RadioButton
    Friend WithEvents gbParity As System.Windows.Forms.GroupBox
    Friend WithEvents rbParityMark As System.Windows.Forms.RadioButton
    Friend WithEvents rbParityEven As System.Windows.Forms.RadioButton
    Friend WithEvents rbParityOdd As System.Windows.Forms.RadioButton
    Friend WithEvents rbParitySpace As System.Windows.Forms.RadioButton
    Friend WithEvents rbParityNone As System.Windows.Forms.RadioButton
    Friend WithEvents cboComPortList As System.Windows.Forms.ComboBox
    Friend WithEvents gbBaud As System.Windows.Forms.GroupBox
    Friend WithEvents rbBaud115200 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud600 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud57600 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud38400 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud19200 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud4800 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud9600 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud2400 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud1200 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBaud300 As System.Windows.Forms.RadioButton
    Friend WithEvents tsslPortState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsmiFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiConfigure As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiConfigureFont As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TsmiConfigureWindowColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents gbMode As System.Windows.Forms.GroupBox
    Friend WithEvents rbModeNoTranslation As System.Windows.Forms.RadioButton
    Friend WithEvents rbModeTranslateControlCodes As System.Windows.Forms.RadioButton
    Friend WithEvents rbModeHex As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartAppendToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartOverwriteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslLogState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents gbData As System.Windows.Forms.GroupBox
    Friend WithEvents rbDataSerial As System.Windows.Forms.RadioButton
    Friend WithEvents rbDataUdp As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nudDataPortUdp As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtRxData As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tsslFileName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ckbTimestamp As System.Windows.Forms.CheckBox
    Friend WithEvents tsmiTimestampFormat As System.Windows.Forms.ToolStripMenuItem

End Class
