''' <summary>
''' Checks frmMain's first state and that settings survive a restart. SettingsAreKeptToTheNextStart
''' exits through the menu so the form closes and saves, and the next StartMain reads the values
''' back. SavedValuesOutOfRangeFallBack writes invalid values to My.Settings, so the new form must
''' replace each with a default or clamp it.
''' </summary>
Public Class StartTests
    Inherits clsFormTest

    <Fact>
    Public Sub StartShowsTitleStatusAndPortList()
        Assert.Same(LineMon.My.MyProject.Forms.frmMain, Main)
        Assert.Equal("LineMon", Main.Text)
        Assert.Equal("Capture off", Main.tsslLogState.Text)
        Assert.Equal("Serial port closed", Main.tsslPortState.Text)
        Assert.True(Main.rbDataSerial.Checked)
        Assert.Equal(IO.Ports.SerialPort.GetPortNames.OrderBy(Function(s) s),
                     Main.cboComPortList.Items.Cast(Of String).OrderBy(Function(s) s))
    End Sub

    <Fact>
    Public Sub SettingsAreKeptToTheNextStart()
        Dim Port As Integer = FreeUdpPort()
        Main.nudDataPortUdp.Value = Port
        Main.rbDataUdp.PerformClick()
        Click(Main.ckbTimestamp)
        Main.TimestampTermination = "  -> "
        Main.txtRxData.BackColor = Color.Yellow
        Main.Size = New Size(700, 450)
        Main.ExitToolStripMenuItem.PerformClick()
        ' Lets the close finish before IsDisposed is checked.
        Pump(100)
        Assert.True(Main.IsDisposed)

        Main = StartMain()
        Assert.Equal(Port, Main.nudDataPortUdp.Value)
        Assert.True(Main.rbDataUdp.Checked)
        Assert.Equal("UDP port closed", Main.tsslPortState.Text)
        Assert.True(Main.ckbTimestamp.Checked)
        Assert.Equal("  -> ", Main.TimestampTermination)
        Assert.Equal(Color.Yellow.ToArgb, Main.txtRxData.BackColor.ToArgb)
        Assert.Equal(New Size(700, 450), Main.Size)
    End Sub

    <Fact>
    Public Sub SavedValuesOutOfRangeFallBack()
        ' Closed first, so that its save on closing does not overwrite the values written next.
        Main.Close()
        LineMon.My.Settings.TimestampFormat = "no such format"
        LineMon.My.Settings.PortSettingUdpPort = 70000
        LineMon.My.Settings.PortSettingDataType = 9
        LineMon.My.Settings.MainFormSize = New Size(10, 400)

        Main = StartMain()
        Assert.Equal(New clsTimeStampFormat().Items(0), Main.TimestampFormat)
        ' For port 70000 the control ends at 1, and data type 9 falls back to serial.
        Assert.Equal(1, Main.nudDataPortUdp.Value)
        Assert.True(Main.rbDataSerial.Checked)
        ' A width of 10 is raised to a minimum: the stop-bits group's right edge plus the port
        ' list's left margin.
        Assert.Equal(Main.gbStopBits.Right + Main.cboComPortList.Left, Main.Width)
    End Sub

End Class
