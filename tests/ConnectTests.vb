' Start, connect and identify the device, disconnect; Initialize's rules.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ConnectTests

    <Fact>
    Public Sub StartFillsTheListsAndSelectsTheFirstPort()
        ' With connect False, Session still shows the window and answers its notice with OK, but
        ' never clicks Connect. The only box recorded is therefore the notice at start.
        Using s As New Session(connect:=False)
            Assert.Equal({"Honeywell Terminal Software"}, s.Boxes)
            Assert.Equal({"None", "Odd", "Even"}, s.Form.cmbParity.Items.Cast(Of String)())
            Assert.Equal(10, s.Form.cmbBaud.Items.Count)
            Assert.Equal(17, s.Form.cmbUnits.Items.Count)
            Assert.Equal(23, s.Form.cmbCommands.Items.Count)
            Assert.Equal({"/dev/ttyS0"}, s.Form.cmbPort.Items.Cast(Of String)())
            Assert.Equal({"/dev/ttyS0", "9600", "None"}, {s.Form.cmbPort.Text, s.Form.cmbBaud.Text, s.Form.cmbParity.Text})
            ' Filling the lists opens nothing; the port stays closed until Connect.
            Assert.False(s.Form.SerialPort1.IsOpen)
        End Using
    End Sub

    ' With /dev/null on /dev/ttyS0 no port opens: the program shows the box and ends by itself,
    ' so it runs as its own process, answered with xdotool.
    <Fact>
    Public Sub StartWithNoPortThatOpensEnds()
        ' For each of the two captions in turn, xdotool waits up to 20 seconds for a window with
        ' exactly that name, focuses it and presses Return; a missing box exits 1. "wait $!" then
        ' returns the program's own exit status, and timeout makes that status non-zero if the
        ' program is still running after 30 seconds.
        Dim answer As String = "for box in ""Honeywell Terminal Software"" ""Fatal Issue""; do " &
            "w=$(timeout 20 xdotool search --sync --name ""^$box$"" | head -1) && xdotool windowfocus --sync $w key Return || exit 1; done; wait $!"
        ' unshare -m gives the shell its own mount namespace, so the bind of /dev/null over
        ' /dev/ttyS0 is seen only by this shell and the program started from it.
        Assert.Equal(0, Session.Run("unshare", "-m sh -c 'mount --bind /dev/null /dev/ttyS0 && cd """ &
            Session.ProgramFolder & """ && timeout 30 mono DemoSoftware.exe & " & answer & "'"))
    End Sub

    ' A reply may begin with "?" instead of "#"; it holds the ID all the same.
    <Theory>
    <InlineData("")>
    <InlineData("--mark ?")>
    Public Sub ConnectIdentifiesAPpt2(ByVal device As String)
        Using s As New Session(device)
            Assert.Equal({"Honeywell Terminal Software"}, s.Boxes)
            Assert.Equal({"01", "PPT2"}, {s.Form.strID, s.Form.strPPTtype})
            ' After connecting, the transmit box is left holding the start mark and the found ID,
            ' ready for a message body.
            Assert.Equal("*01", s.Form.txtTransmit.Text)
            Assert.True(s.Form.SerialPort1.IsOpen)
            Assert.Equal({"/dev/ttyS0", "9600", "8"}, {s.Form.SerialPort1.PortName, CStr(s.Form.SerialPort1.BaudRate), CStr(s.Form.SerialPort1.DataBits)})
            Assert.DoesNotContain("LCOM", s.Form.cmbUnits.Items.Cast(Of String)())
            Assert.Equal("------------", s.Form.cmbCommands.Items(3))
            Assert.Equal("Tare Value  (%)", s.Form.cmbCommands.Items(5))
            Assert.True(s.Form.AnalogToolStripMenuItem.Enabled AndAlso s.Form.ScanRateToolStripMenuItem.Enabled AndAlso s.Form.MiscToolStripMenuItem.Enabled)
            Assert.True(s.Form.btnRun.Enabled AndAlso s.Form.cmbCommands.Enabled AndAlso s.Form.btnDisconnect.Enabled)
            Assert.False(s.Form.btnConnect.Enabled)
            Assert.Equal(10, s.Form.cmbBaud.Items.Count)
        End Using
    End Sub

    ''' <summary>
    ''' Columns are the type string, the contents of register 020, the expected type, the unit
    ''' count, and whether Analog and Scan Rate are visible. The fourth row differs from the second
    ''' only in register 020, and that alone is expected to change PPT into HPB and hide Analog.
    ''' </summary>
    <Theory>
    <InlineData("02.4EM02", "00000", "HPB", 17, False, True)>
    <InlineData("02.4A0S2", "00000", "PPT", 16, True, True)>
    <InlineData("01.23X4S2", "00000", "PPT", 16, True, False)>
    <InlineData("02.4A0S2", "51280", "HPB", 16, False, True)>
    Public Sub ConnectSetsTheTypeFromItsReplies(ByVal type As String, ByVal register As String, ByVal expected As String,
                                                ByVal units As Integer, ByVal analog As Boolean, ByVal scanRate As Boolean)
        Using s As New Session("--type " & type & " --rd020 " & register)
            Assert.Equal(expected, s.Form.strPPTtype)
            Assert.Equal(units, s.Form.cmbUnits.Items.Count)
            ' Only a 17-unit list is expected to hold HPA, so the count and HPA stand or fall
            ' together.
            Assert.Equal(units = 17, s.Form.cmbUnits.Items.Contains("HPA"))
            Assert.Equal(analog, s.Form.AnalogToolStripMenuItem.Visible)
            Assert.Equal(scanRate, s.Form.ScanRateToolStripMenuItem.Visible)
            ' These types get 7 baud rates, where the PPT2 above keeps all 10.
            Assert.Equal(7, s.Form.cmbBaud.Items.Count)
            Assert.Equal("Temp  °F", s.Form.cmbCommands.Items(3))
        End Using
    End Sub

    ' As when the chosen port was unplugged after start: the error box, and Connect can be tried again.
    <Fact>
    Public Sub ConnectToAPortThatDoesNotOpenShowsTheErrorAndProbesNothing()
        Using s As New Session(connect:=False)
            ' A path that does not open stands for a port that went away after start. The error
            ' box is recorded with an empty caption, and sMsg staying Nothing shows that no probe
            ' was sent.
            s.Form.cmbPort.Text = IO.Path.Combine(Environment.GetEnvironmentVariable("STAND_IN_DIR"), "unplugged")
            s.Form.btnConnect.PerformClick()
            Assert.Equal({"Honeywell Terminal Software", ""}, s.Boxes)
            Assert.Null(s.Form.sMsg)
            Assert.True(s.Form.btnConnect.Enabled AndAlso Not s.Form.SerialPort1.IsOpen)
            Assert.Equal(Cursors.Default, s.Form.Cursor)
            ' Going back to the listed port and clicking Connect again must work, so the failure
            ' must leave the window usable.
            s.Form.cmbPort.Text = s.Form.cmbPort.Items(0)
            s.Form.btnConnect.PerformClick()
            Assert.Equal("01", s.Form.strID)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectToAnAbsoluteDeviceBlanksTare()
        ' On an absolute device, item 5, which holds "Tare Value  (%)" on a gauge device, becomes
        ' a separator.
        Using s As New Session("--absolute")
            Assert.Equal("------------", s.Form.cmbCommands.Items(5))
        End Using
    End Sub

    <Fact>
    Public Sub ConnectToAGarbledReplyClosesTheWindow()
        Using s As New Session("--type 04.4?S4V")
            ' The box quotes the reply exactly as received, with its CR, and the window then
            ' closes.
            Assert.Equal("Errors in the incoming data:    #01V=04.4?S4V" & vbCr, s.Boxes.Last())
            Assert.True(s.Form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub ConnectWithNoReplyAsksAtTheSeventhProbeThenGivesLimitedMode()
        ' "No" answers the keep-trying question and "OK" answers the Communication Issue box that
        ' follows it.
        Using s As New Session("--no-device", connect:=False)
            s.Answers.Enqueue("No")
            s.Answers.Enqueue("OK")
            s.Form.btnConnect.PerformClick()
            ' The last message sent before giving up is the V inquiry to ID 06.
            Assert.Equal("*06V=" & vbCr, s.Form.sMsg)
            Assert.Equal({"Keep trying to find a connected PPT/PPTR/PPT2 or HPA/HPB ?", "Communication Issue"}, s.Boxes.Skip(1))
            ' Limited mode hides Run, Command Select and About, but keeps manual transmit,
            ' Received Data and Disconnect.
            Assert.False(s.Form.btnRun.Visible OrElse s.Form.cmbCommands.Visible OrElse s.Form.AboutToolStripMenuItem.Visible)
            Assert.True(s.Form.txtTransmit.Enabled AndAlso s.Form.rtbReceived.Visible AndAlso s.Form.btnDisconnect.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub DisconnectClosesThePortAndConnectAgainDoesNotProbe()
        Using s As New Session()
            s.Form.btnDisconnect.PerformClick()
            Assert.False(s.Form.SerialPort1.IsOpen)
            Assert.True(s.Form.btnConnect.Enabled)
            Assert.Equal("", s.Form.txtTransmit.Text)
            Assert.Equal(0, Session.Run("line", "--no-device"))
            Dim lastSent As String = s.Form.sMsg
            s.Form.btnConnect.PerformClick()
            ' sMsg is unchanged and no box beyond the notice appears. Reconnecting keeps the ID
            ' and type found before and sends nothing.
            Assert.Equal({lastSent, "Honeywell Terminal Software"}, {s.Form.sMsg, s.Boxes.Single()})
            Assert.True(s.Form.SerialPort1.IsOpen)
            Assert.Equal({"01", "PPT2"}, {s.Form.strID, s.Form.strPPTtype})
            Assert.True(s.Form.btnDisconnect.Enabled)
        End Using
    End Sub

End Class
