' The menus, help, the port settings, serial errors and closing the window.
Public Class MenuTests

    ''' <summary>
    ''' Sends checks that each message was echoed in red, then waits for a later line that contains
    ''' the reply text. A reply of "#01S=" therefore only checks that the device answered the serial
    ''' number inquiry.
    ''' </summary>
    <Fact>
    Public Sub AboutSendsItsInquiriesAndShowsTheSoftwareVersion()
        Using s As New Session()
            s.Form.SerialNumberToolStripMenuItem.PerformClick()
            s.Sends("#01S=", "*01S=")
            s.Form.VersionNumberToolStripMenuItem.PerformClick()
            ' 04.45S4V is the device's default type string, so this checks that the whole value
            ' came back.
            s.Sends("#01V=04.45S4V", "*01V=")
            s.Form.ProductionDateToolStripMenuItem.PerformClick()
            s.Sends("#01P=", "*01P=")
            s.Form.SoftwareVersionToolStripMenuItem.PerformClick()
            ' Software Version sends nothing; it only shows a box.
            Assert.Equal("About This Software", s.Boxes.Last())
        End Using
    End Sub

    <Theory>
    <InlineData("", "I=M1000 I=M500 I=M200 I=R1 I=R2 I=R5 I=R10")>
    <InlineData("--type 02.4A0S2", "I=M100 I=M50 I=M20 I=R1 I=R2 I=R5 I=R10")>
    Public Sub ScanRateSendsTenTimesTheMilliRateToAPpt2(ByVal device As String, ByVal rates As String)
        Using s As New Session(device)
            Dim items As ToolStripMenuItem() = {s.Form.Rate0_1ToolStripMenuItem, s.Form.Rate0_2ToolStripMenuItem, s.Form.Rate0_5ToolStripMenuItem,
                s.Form.Rate1ToolStripMenuItem, s.Form.Rate2ToolStripMenuItem, s.Form.Rate5ToolStripMenuItem, s.Form.Rate10ToolStripMenuItem}
            ' Each menu item is paired with the rate at the same place in the space-separated row.
            For Each pair In items.Zip(rates.Split(" "c), Function(item, rate) New With {item, rate})
                pair.item.PerformClick()
                ' Each setting is sent after "*01WE", which makes the device take the next message
                ' as a command. The device then replies with the value it now holds.
                s.Sends("#01" & pair.rate, "*01WE", "*01" & pair.rate)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub StoreValuesTakesUpTo8CharactersAndReadsThemBack()
        Using s As New Session()
            Dim stores As ToolStripMenuItem() = {s.Form.StoreAValueToolStripMenuItem, s.Form.StoreBValueToolStripMenuItem, s.Form.StoreCValueToolStripMenuItem, s.Form.StoreDValueToolStripMenuItem}
            Dim reads As ToolStripMenuItem() = {s.Form.ReadAValueToolStripMenuItem1, s.Form.ReadBValueToolStripMenuItem1, s.Form.ReadCValueToolStripMenuItem, s.Form.ReadDValueToolStripMenuItem}
            For i As Integer = 0 To 3
                Dim letter As String = "ABCD".Substring(i, 1)
                ' Nine characters is one over the limit. The box is answered OK, and SendsNothing
                ' checks that the refused value never reached the line.
                s.Answers.Enqueue("123456789")
                s.Answers.Enqueue("OK")
                s.SendsNothing(AddressOf stores(i).PerformClick)
                Assert.Equal("Response Error", s.Boxes.Last())
                ' A seven-character value is accepted, and reading it back shows the device stored
                ' it.
                s.Answers.Enqueue("value " & letter)
                stores(i).PerformClick()
                s.Sends("#01" & letter & "=value " & letter, "*01WE", "*01" & letter & "=value " & letter)
                reads(i).PerformClick()
                s.Sends("#01" & letter & "=value " & letter, "*01" & letter & "=")
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Columns are the highest value each of High, Low, Offset and Width accepts on that type. On
    ''' the PPT2 default Low tops out one below High, while 02.4A0S2 takes 100 for all four.
    ''' </summary>
    <Theory>
    <InlineData("", 5000, 4999, 2000, 2000)>
    <InlineData("--type 02.4A0S2", 100, 99, 100, 100)>
    Public Sub AnalogTakesValuesInTheTypesRange(ByVal device As String, ByVal high As Integer, ByVal low As Integer, ByVal offset As Integer, ByVal width As Integer)
        Using s As New Session(device)
            Dim items As ToolStripMenuItem() = {s.Form.HighLevelToolStripMenuItem, s.Form.LowLevelToolStripMenuItem, s.Form.OffsetWindowToolStripMenuItem, s.Form.WidthWindowToolStripMenuItem}
            Dim maxima As Integer() = {high, low, offset, width}
            For i As Integer = 0 To 3
                ' H, L, O and W are the device's names for High, Low, Offset and Width, in the
                ' same order as the menu items.
                Dim name As String = "HLOW".Substring(i, 1) & "="
                ' One over the maximum must be refused with "Invalid Input" before anything is
                ' sent.
                s.Answers.Enqueue(CStr(maxima(i) + 1))
                s.Answers.Enqueue("OK")
                s.SendsNothing(AddressOf items(i).PerformClick)
                Assert.Equal("Invalid Input", s.Boxes.Last())
                s.Answers.Enqueue(CStr(maxima(i)))
                items(i).PerformClick()
                s.Sends("#01" & name & maxima(i), "*01WE", "*01" & name & maxima(i))
            Next
            ' Each read follows the setting above, so the reply must carry the maximum just
            ' stored.
            s.Form.ReadHighLevelToolStripMenuItem.PerformClick()
            s.Sends("#01H=" & high, "*01H=")
            s.Form.ReadLowLevelToolStripMenuItem.PerformClick()
            s.Sends("#01L=" & low, "*01L=")
            s.Form.ReadOffsetWindowToolStripMenuItem.PerformClick()
            s.Sends("#01O=" & offset, "*01O=")
            s.Form.ReadWidthWindowToolStripMenuItem.PerformClick()
            s.Sends("#01W=" & width, "*01W=")
        End Using
    End Sub

    <Fact>
    Public Sub MiscSendsItsInquiries()
        Using s As New Session()
            ' These inquiries carry no "="; the device takes the whole body as the name and still
            ' replies "name=value", for example "#01RS=00".
            s.Form.ReadStatusToolStripMenuItem.PerformClick()
            s.Sends("#01RS=", "*01RS")
            s.Form.PowerUpModeToolStripMenuItem.PerformClick()
            s.Sends("#01MO=", "*01MO")
            s.Form.CheckEEPROMToolStripMenuItem.PerformClick()
            s.Sends("#01CK=", "*01CK")
        End Using
    End Sub

    <Fact>
    Public Sub WebLinksOpenAndAFailureShowsTheErrorBox()
        Dim log As String = IO.Path.Combine(Environment.GetEnvironmentVariable("STAND_IN_DIR"), "links.log")
        IO.File.Delete(log)
        Using s As New Session(connect:=False)
            s.Form.AerospacePlymouthHomePageToolStripMenuItem.PerformClick()
            s.Form.PressureTransducerPortalToolStripMenuItem.PerformClick()
            s.Form.PressureTransducerLiteratureToolStripMenuItem.PerformClick()
            s.Form.EmailCustomerSupportToolStripMenuItem.PerformClick()
            ' Opening a link need not finish before PerformClick returns, so the test waits up to
            ' 10 seconds for all four lines.
            s.WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllLines(log).Length = 4)
            ' Both sides are sorted because the four lines may arrive in any order.
            Assert.Equal({s.Form.PlyWebAddress, s.Form.PressureWeb, s.Form.PressureLiterature, s.Form.TechSupport}.OrderBy(Function(x) x), IO.File.ReadAllLines(log).OrderBy(Function(x) x))
            Dim path As String = Environment.GetEnvironmentVariable("PATH")
            ' With PATH pointing nowhere, no opener can be found, so the click must fail. The
            ' Finally block restores PATH even if the click throws, so later tests are not
            ' affected.
            Environment.SetEnvironmentVariable("PATH", "/nonexistent")
            Try
                s.Form.EmailCustomerSupportToolStripMenuItem.PerformClick()
            Finally
                Environment.SetEnvironmentVariable("PATH", path)
            End Try
            Assert.Equal("Failure trying to reach Honeywell", s.Boxes.Last())
        End Using
    End Sub

    <Fact>
    Public Sub ExitAsksAndOnlyOkClosesThePortAndTheWindow()
        Using s As New Session()
            ' Cancel must leave the port open and the window shown; only the later OK disposes the
            ' window.
            s.Answers.Enqueue("Cancel")
            s.Form.ExitToolStripMenuItem.PerformClick()
            Assert.Equal("Are you sure?", s.Boxes.Last())
            Assert.True(s.Form.SerialPort1.IsOpen AndAlso s.Form.Visible)
            s.Answers.Enqueue("OK")
            s.Form.ExitToolStripMenuItem.PerformClick()
            Assert.True(s.Form.IsDisposed)
        End Using
    End Sub

    ' Help.ShowHelp is a stub under Mono: what can be seen is that the file HelpProvider1 names is
    ' beside the program, with its contents and the topic of every control that has help.
    <Fact>
    Public Sub HelpFileHoldsTheContentsAndEachControlsTopic()
        Using s As New Session(connect:=False)
            Dim chm As String = IO.Path.Combine(Session.ProgramFolder, s.Form.HelpProvider1.HelpNamespace)
            ' chmls prints the names of the files stored in the help file; standard output is
            ' redirected so the test can read the listing.
            Dim listing As New Process With {.StartInfo = New ProcessStartInfo("chmls", "list """ & chm & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}}
            listing.Start()
            Dim files As String = listing.StandardOutput.ReadToEnd()
            Assert.Contains("/contents.hhc", files)
            Dim controls As New List(Of Control) From {s.Form, s.Form.MenuStrip1}
            ' Controls are gathered from the window, its menu strip, its direct children and the
            ' children of the two group containers. Distinct then drops keywords that several
            ' controls share.
            controls.AddRange(s.Form.Controls.Cast(Of Control)().Concat(s.Form.TransmitData.Controls.Cast(Of Control)()).Concat(s.Form.ReceivedData.Controls.Cast(Of Control)()))
            Dim topics = controls.Where(Function(c) s.Form.HelpProvider1.GetShowHelp(c)).Select(Function(c) s.Form.HelpProvider1.GetHelpKeyword(c)).Distinct().ToList()
            Assert.Equal(14, topics.Count)
            For Each topic As String In topics
                ' Keywords use backslashes and the listing uses slashes, so each keyword is
                ' converted before it is looked up.
                Assert.Contains("/" & topic.Replace("\", "/"), files)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub PortCantChangeWhileOpenBaudAppliesAtOnceParityAtConnect()
        Using s As New Session()
            s.Form.cmbPort.Items.Add("/dev/ttyS1")
            s.Answers.Enqueue("OK")
            ' Choosing another port while connected is refused: the selection goes back to index 0
            ' and the open port keeps its name.
            s.Form.cmbPort.SelectedIndex = 1
            Assert.Equal("Not a good idea to change Ports in mid use", s.Boxes.Last())
            Assert.Equal({"0", "/dev/ttyS0"}, {CStr(s.Form.cmbPort.SelectedIndex), s.Form.SerialPort1.PortName})
            ' Baud takes effect on the open port at once, but parity waits until the next Connect.
            ' After reconnecting, Odd brings 7 data bits, where None kept 8.
            s.Form.cmbBaud.SelectedItem = 19200
            Assert.Equal(19200, s.Form.SerialPort1.BaudRate)
            s.Form.cmbParity.SelectedIndex = 1
            Assert.Equal(IO.Ports.Parity.None, s.Form.SerialPort1.Parity)
            s.Form.btnDisconnect.PerformClick()
            s.Form.btnConnect.PerformClick()
            Assert.Equal({"Odd", "7"}, {s.Form.SerialPort1.Parity.ToString(), CStr(s.Form.SerialPort1.DataBits)})
        End Using
    End Sub

    ' Mono's SerialPort raises ErrorReceived only through its OnErrorReceived.
    <Fact>
    Public Sub SerialErrorsShowOneBoxEach()
        Using s As New Session(connect:=False)
            ' ErrorReceived is raised by calling the non-public OnErrorReceived with event args
            ' made through their non-public constructor. The loop does this once for each
            ' SerialError value, and five "COM Error" boxes are expected after the notice.
            Dim raise As Reflection.MethodInfo = GetType(IO.Ports.SerialPort).GetMethod("OnErrorReceived", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            For Each kind As IO.Ports.SerialError In [Enum].GetValues(GetType(IO.Ports.SerialError))
                Dim args As Object = Activator.CreateInstance(GetType(IO.Ports.SerialErrorReceivedEventArgs), Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {kind}, Nothing)
                raise.Invoke(s.Form.SerialPort1, {args})
            Next
            Assert.Equal(Enumerable.Repeat("COM Error", 5), s.Boxes.Skip(1))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheWindowClosesThePort()
        Using s As New Session()
            ' openWhenClosed starts True, so the test also fails if the handler never runs.
            ' Handlers run in the order they were added, so this one sees the port after any
            ' handling the window attached earlier.
            Dim openWhenClosed As Boolean = True
            AddHandler s.Form.FormClosing, Sub() openWhenClosed = s.Form.SerialPort1.IsOpen
            s.Form.Close()
            Assert.False(openWhenClosed)
        End Using
    End Sub

End Class
