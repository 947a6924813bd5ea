Imports System.IO.Ports
Public Class frmMain

    ''' <summary>
    ''' Filled by Load with the port names the system reports. They are sorted before probing, so
    ''' the list appears in string order, where COM10 comes before COM2.
    ''' </summary>
    Public strPortNames() As String
    ''' <summary>
    ''' strID is the two-character device address placed after the leading * of every command.
    ''' strOrigID keeps the address found by the search or last stored, for use after a reset.
    ''' strResponse is the receive buffer: the port's receive thread appends to it, and the UI
    ''' thread reads and clears it. A strID still Nothing compares equal to "" in VB, and the
    ''' connect and search tests depend on that.
    ''' </summary>
    Public strID, strOrigID, strResponse As String
    ''' <summary>
    ''' When True, Initialize skips the address search and only puts the form into its connected
    ''' state.
    ''' </summary>
    Public blnFoundPPT As Boolean = False
    ''' <summary>
    ''' Stays empty until the search identifies the device. While it is empty, DataReceived only
    ''' accumulates text into strResponse so Initialize can parse whole replies. Once it is set,
    ''' each buffer holding a CR is shown in rtbReceived and cleared instead.
    ''' </summary>
    Public strPPTtype As String = "" '  starts off empty
    Public strParameter As String
    ''' <summary>
    ''' The address being probed by the search loop, from 0 to 89, formatted as two digits when
    ''' sent.
    ''' </summary>
    Public Counter As Integer
    ''' <summary>
    ''' Scratch string shared by outgoing commands and message box text.
    ''' </summary>
    Public sMsg As String
    ''' <summary>
    ''' Index of the port last chosen while the port was closed; the port list handler restores it
    ''' if the user changes ports while connected.
    ''' </summary>
    Friend intIndex As Integer
    ''' <summary>
    ''' Parity list index, recorded whenever the user picks a parity.
    ''' </summary>
    Friend intParity As Integer
    Dim colorReceive As Color = Color.Black
    Dim colorTransmit As Color = Color.Red
    ''' <summary>
    ''' Same signature as UpdateRTB, so that method can be queued onto the UI thread with
    ''' BeginInvoke.
    ''' </summary>
    Delegate Sub AppendRtb(ByVal strText As String)
    ' Whether the program runs under Mono, where some of its parts behave otherwise.
    Dim blnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    ' Mono's RichTextBox takes no lone CR as a line break, so there rtbReceived shows each CR as CR LF.
    Dim strShownCr As String = If(blnMono, vbCrLf, vbCr)

    ' WebSite starting points
    Public PlyWebAddress As String = "http://www.maker-home.example/"
    Public PressureWeb As String = "http://www.transducer-portal.example/"
    Public PressureLiterature As String = "http://transducer-portal.example/literature.php"
    Public TechSupport As String = "mailto:support@transducer-portal.example"

    ''' <summary>
    ''' Prepares the choice lists, finds the ports that can be opened and picks default settings;
    ''' the device search itself waits for Connect.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Dim i As Integer

        ' The notice is built here and shown as a modal box, so loading continues only after the
        ' user closes it.
        Dim strNotice As String = "This program is designed to showcase the features and functionality of the Honeywell PPT / PPTR / PPT2 or HPA / HPB products." & vbCrLf & vbCrLf
        strNotice = strNotice & "It is intended for use with a single device only (i.e., no networking.)" & vbCrLf & vbCrLf
        strNotice = strNotice & "This program is not designed to be the user's only data acquisition application." & vbCrLf & vbCrLf
        strNotice = strNotice & "A Honeywell PPT / PPTR / PPT2 or HPA / HPB connected to a Serial port (or connected to a USB to Serial port adaptor) is required."

        MessageBox.Show(strNotice, "Honeywell Terminal Software", MessageBoxButtons.OK, MessageBoxIcon.Information)

        rtbReceived.ForeColor = Color.Black
        txtTransmit.ForeColor = Color.Red

        ' The order None, Odd, Even equals the Parity enumeration values 0, 1, 2. btnConnect casts
        ' SelectedIndex straight to Parity, and Initialize indexes this list by the port's Parity,
        ' so the order must not change.
        cmbParity.Items.Add("None")
        cmbParity.Items.Add("Odd")
        cmbParity.Items.Add("Even")

        ' Index 3 (9600) is the default chosen below. Initialize removes indexes 7 to 9 (38400,
        ' 57600 and 115200) for PPT and HPB devices, so inserting rates here shifts what those
        ' removals take out.
        cmbBaud.Items.Add(1200)
        cmbBaud.Items.Add(2400)
        cmbBaud.Items.Add(4800)
        cmbBaud.Items.Add(9600)
        cmbBaud.Items.Add(14400)
        cmbBaud.Items.Add(19200)
        cmbBaud.Items.Add(28800)
        cmbBaud.Items.Add(38400)
        cmbBaud.Items.Add(57600)
        cmbBaud.Items.Add(115200)

        ' Each item text is sent as-is after DU= when chosen. Initialize removes index 15 (LCOM)
        ' for a PPT2 and index 4 (HPA) for a PPT, so this order decides which unit each removal
        ' drops.
        cmbUnits.Items.Add("ATM")
        cmbUnits.Items.Add("BAR")
        cmbUnits.Items.Add("CMWC")
        cmbUnits.Items.Add("FTWC")
        cmbUnits.Items.Add("HPA")
        cmbUnits.Items.Add("INHG")
        cmbUnits.Items.Add("INWC")
        cmbUnits.Items.Add("KGCM")
        cmbUnits.Items.Add("KPA")
        cmbUnits.Items.Add("MBAR")
        cmbUnits.Items.Add("MMHG")
        cmbUnits.Items.Add("MPA")
        cmbUnits.Items.Add("MWC")
        cmbUnits.Items.Add("PSI")
        cmbUnits.Items.Add("USER")
        cmbUnits.Items.Add("LCOM")
        cmbUnits.Items.Add("PFS")

        ' cmbCommands_SelectedIndexChanged dispatches on the index, not the text, so each position
        ' here pairs with a Case there. The dashed lines are separators whose cases send nothing.
        ' Initialize may overwrite items 3 and 5 with dashes, and the handler checks the text of
        ' those two before sending.
        cmbCommands.Items.Add("")
        cmbCommands.Items.Add("Pressure")
        cmbCommands.Items.Add("Temp  °C")
        cmbCommands.Items.Add("Temp  °F")
        cmbCommands.Items.Add("Set ID")
        cmbCommands.Items.Add("Tare Value  (%)")
        cmbCommands.Items.Add("Display Units")
        cmbCommands.Items.Add("Units Scalar")
        cmbCommands.Items.Add("----------------")
        cmbCommands.Items.Add("Version Number")
        cmbCommands.Items.Add("Serial Number")
        cmbCommands.Items.Add("Production Date")
        cmbCommands.Items.Add("Max. Full Scale")
        cmbCommands.Items.Add("-----------------")
        cmbCommands.Items.Add("Read A")
        cmbCommands.Items.Add("Read B")
        cmbCommands.Items.Add("Read C")
        cmbCommands.Items.Add("Read D")
        cmbCommands.Items.Add("-----------------")
        cmbCommands.Items.Add("check EEPROM")
        cmbCommands.Items.Add("Read Status")
        cmbCommands.Items.Add("Stop uP")
        cmbCommands.Items.Add("Reset uP")

        ' Find the Com Port 
        strPortNames = SerialPort.GetPortNames()

        ' Sorted as plain strings, so the first entry after probing, which becomes the default, is
        ' the lowest name in that order.
        Array.Sort(strPortNames)
        ' Each port is added to the list and then test-opened. A port that fails to open, for
        ' example because another program holds it, is taken out again, so the list ends with only
        ' the ports that could be opened at load time.
        For i = 0 To strPortNames.Length - 1
            SerialPort1.PortName = strPortNames(i)
            cmbPort.Items.Add(SerialPort1.PortName)
            Try
                SerialPort1.Open()

            Catch ex As Exception
                cmbPort.Items.Remove(SerialPort1.PortName)
            End Try
            ' Close runs whether or not Open succeeded, leaving every port closed for btnConnect
            ' to open later.
            SerialPort1.Close()
        Next

        ' With nothing to connect to, End stops the whole process at once, before any defaults are
        ' picked from the empty list.
        If cmbPort.Items.Count = 0 Then
            MessageBox.Show("No available COM Ports, Application will close.", "Fatal Issue", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If

        ' The defaults are the first usable port, 9600 baud and no parity.
        cmbPort.Text = cmbPort.Items(0)
        cmbBaud.Text = cmbBaud.Items(3)
        cmbParity.Text = cmbParity.Items(0)

        btnDisconnect.Enabled = False

        ' Mono's SerialPort never raises DataReceived, so there one background thread calls the
        ' handler whenever the open port has bytes waiting.
        If blnMono Then
            ' The handler is called with Nothing as its event arguments, which it never reads.
            ' Exceptions from a port that closes between the check and the read are swallowed, so
            ' the loop keeps running until the form is disposed. As a background thread it does
            ' not keep the process alive after the form ends.
            Dim poll As New Threading.Thread(Sub()
                                                 Do
                                                     Try
                                                         If SerialPort1.IsOpen AndAlso SerialPort1.BytesToRead > 0 Then SerialPort1_DataReceived(SerialPort1, Nothing)
                                                     Catch ex As Exception
                                                     End Try
                                                     Threading.Thread.Sleep(10)
                                                 Loop Until IsDisposed
                                             End Sub)
            poll.IsBackground = True
            poll.Start()
        End If

    End Sub
    ''' <summary>
    ''' Searches addresses 00 to 89 for a device. It sends a version query to each address and waits
    ''' a second for the reply, which DataReceived collects in strResponse. The first usable reply
    ''' fixes strID and strPPTtype, trims the menus and lists to that device type, and leaves the
    ''' form connected. If nothing answers, the form is switched to a reduced plain-terminal mode.
    ''' </summary>
    Friend Sub Initialize()

        If Not blnFoundPPT Then
            Counter = 0
            Do

                ' Ask the Transducer:  Are you a PPT?
                sMsg = "*" & Counter.ToString("00") & "V=" & vbCr
                SerialPort1.Write(sMsg)

                ' Give it 1 second
                Wait(1)

                ' Nothing received means no device at this address, so the loop moves on to the
                ' next Counter. Any other reply ends the search at this address, unless it begins
                ' with *.
                If Len(strResponse) > 0 Then
                    ' A reply beginning with * has the form of a command rather than an answer, so
                    ' it is dropped and the next address is probed.
                    If Mid(strResponse, 1, 1) = "*" Then
                        ' Someone else has erred. Try again.
                        strResponse = ""
                    Else
                        ' A "?" anywhere after the first character is treated as garbled data, and
                        ' the form closes.
                        If InStr(2, strResponse, "?") > 0 Then
                            ' It didn't understand.
                            sMsg = "Incoming data is garbled ( " & strResponse & " )"
                            sMsg = sMsg & vbCrLf & "Are you sure about the Com Port Settings?" & vbCrLf
                            ' Parity is shown by indexing cmbParity with the enumeration value,
                            ' which works because the list order matches None, Odd, Even.
                            sMsg = sMsg & SerialPort1.BaudRate & ",    " & _
                                            SerialPort1.DataBits & "," & _
                                            cmbParity.Items(SerialPort1.Parity) & ", 1" & vbCrLf
                            sMsg = sMsg & vbCrLf & "Program will close now, re-start it if you wish."

                            MessageBox.Show(sMsg, "Errors in the incoming data:    " & strResponse, MessageBoxButtons.OK, MessageBoxIcon.Error)


                            ' Closing the form from inside the search, then leaving at once, keeps
                            ' the rest of Initialize from touching controls on a closed form.
                            Me.Close()
                            Exit Sub
                        Else
                            ' Characters 2 and 3 of the reply hold the responding ID, also when it
                            ' begins with "?": a reply beginning "?07" gives "07".
                            strID = Mid(strResponse, 2, 2)
                            ' Recording the found address here lets Reset uP fall back to it
                            ' later.
                            strOrigID = strID
                        End If
                        ' Characters 6 to 13 of the reply are the type code matched by the Select
                        ' Case below. A reply shorter than six characters gives an empty code,
                        ' which falls to Case Else and is treated as a PPT.
                        strPPTtype = Mid(strResponse, 6, 8)
                        ' Cleared so the serial number reply starts from an empty buffer.
                        strResponse = ""

                        ' get serial number:
                        sMsg = "*" & strID & "M=" & vbCr
                        ' The serial number query goes to the address just found.
                        SerialPort1.Write(sMsg)

                        ' Give it 1 second
                        Wait(1)

                        Try
                            If Mid(strResponse, strResponse.Length - 1, 1) <> "G" Then
                                If Mid(strResponse, strResponse.Length - 1, 1) = "G" Then
                                    ' all good
                                Else
                                    cmbCommands.Items(5) = "------------"
                                End If
                            End If
                        Catch ex As Exception
                            ' An empty or one-character strResponse makes the start position
                            ' passed to Mid less than 1, so Mid throws and this message appears.
                            ' The search still goes on to classify the device and enable the
                            ' menus.
                            MessageBox.Show("Probable Communication Error " & vbCrLf & vbCrLf & _
                                            "Check COM Settings and/or converter needed/not needed." & vbCrLf & _
                                            "You should check your setup and re-start the Software.", _
                                            "You Should Check your COM setup and re-start the Software", _
                                            MessageBoxButtons.OK, _
                                            MessageBoxIcon.Error)
                        End Try

                        strResponse = ""

                        ' Menus are enabled now that a device has answered. The Select Case below
                        ' hides the ones that do not apply to its type.
                        QuitToolStripMenuItem.Enabled = True
                        AboutToolStripMenuItem.Enabled = True
                        ScanRateToolStripMenuItem.Enabled = True
                        CommunicationsToolStripMenuItem.Enabled = True
                        StoreParametersToolStripMenuItem.Enabled = True
                        MiscToolStripMenuItem.Enabled = True
                        StoreValuesToolStripMenuItem.Enabled = True
                        AnalogToolStripMenuItem.Enabled = True

                        ' The first matching Case wins. The range case compares strings, so any
                        ' code that sorts between the two bounds counts, for example 02.4A0S2.
                        ' Each branch removes baud rates from the end downward (9, 8, then 7), so
                        ' earlier removals do not shift the indexes still to be removed; this
                        ' leaves 1200 to 28800.
                        Select Case strPPTtype

                            ' A PPT2 keeps every baud rate, loses the LCOM unit, and has Temp °F
                            ' replaced by dashes, so the command handler will not send T3.
                            Case "04.45S4V", "04.45S2V"
                                strPPTtype = "PPT2"
                                cmbUnits.Items.RemoveAt(15)
                                cmbCommands.Items(3) = "------------"

                            ' An HPB has its Analog menu hidden and its baud list limited to
                            ' 28800.
                            Case "02.4EM02"
                                strPPTtype = "HPB"
                                AnalogToolStripMenuItem.Enabled = False
                                AnalogToolStripMenuItem.Visible = False

                                cmbBaud.Items.RemoveAt(9)
                                cmbBaud.Items.RemoveAt(8)
                                cmbBaud.Items.RemoveAt(7)

                            Case "02.3B2S2" To "02.4C5S4"
                                strPPTtype = "PPT"
                                cmbUnits.Items.RemoveAt(4)
                                cmbBaud.Items.RemoveAt(9)
                                cmbBaud.Items.RemoveAt(8)
                                cmbBaud.Items.RemoveAt(7)

                            ' Any unrecognised code, including an empty one, is treated as a PPT,
                            ' and the scan rate menu is hidden as well.
                            Case Else
                                strPPTtype = "PPT"
                                cmbUnits.Items.RemoveAt(4)
                                ScanRateToolStripMenuItem.Enabled = False
                                ScanRateToolStripMenuItem.Visible = False
                                cmbBaud.Items.RemoveAt(9)
                                cmbBaud.Items.RemoveAt(8)
                                cmbBaud.Items.RemoveAt(7)

                        End Select
                        strResponse = ""

                        ' Only devices classed as PPT so far get this further query. If characters
                        ' 7 to 11 of the reply read 51280, the device is reclassified as HPB and
                        ' the Analog menu is hidden; the PPT list trimming already done stays as
                        ' it is.
                        If strPPTtype = "PPT" Then
                            ' ask for delta pressure offset value 
                            strResponse = ""

                            sMsg = "*" & strID & "RD020" & vbCr

                            SerialPort1.Write(sMsg)

                            ' Give it 1 second
                            Wait(1)

                            If Mid(strResponse, 7, 5) = "51280" Then
                                strPPTtype = "HPB"
                                AnalogToolStripMenuItem.Enabled = False
                                AnalogToolStripMenuItem.Visible = False
                            End If
                            strResponse = ""

                        End If

                        ' The search is done here 
                        Exit Do
                    End If
                End If

                ' This is reached once, after the seventh unanswered probe (addresses 00 to 06,
                ' about seven seconds). Here the user may stop the search. strID still empty means
                ' no reply has yet supplied an address.
                If Counter = 6 AndAlso strID = "" Then
                    ' Ask the user if they want to find a device longer
                    Dim answer As DialogResult
                    answer = MessageBox.Show("Not quickly finding a connected PPT/PPTR/PPT2 or HPA/HPB, shall we keep looking?  (It may take an added 60 seconds, or more.)" & vbCrLf & vbCrLf & _
                                             "This software will open with limited functionality if you click No.", _
                                             "Keep trying to find a connected PPT/PPTR/PPT2 or HPA/HPB ?", _
                                             MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If answer = Windows.Forms.DialogResult.No Then
                        Exit Do
                    End If
                End If
                ' The loop ends once Counter passes 89, so at most 90 addresses are probed.
                Counter = Counter + 1
            Loop Until Counter > 89

            ' Both a search that finished without an answer and a No from the user arrive here
            ' with strID empty. The port stays open, device-specific menus and command lists are
            ' hidden, and the transmit box and receive view remain on screen.
            If strID = "" Then
                ' Finished your 90 tries, and it did not get a response 
                MessageBox.Show("Did not find a connected PPT/PPTR/PPT2 or HPA/HPB." & vbCrLf & "Limited software functionality will be available.", _
                                "Communication Issue", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Connect is disabled because the port is still open; Disconnect is the way to
                ' close it.
                btnConnect.Enabled = False
                btnDisconnect.Enabled = True
                btnSend.Enabled = False

                MenuStrip1.Enabled = True
                AnalogToolStripMenuItem.Enabled = False
                AnalogToolStripMenuItem.Visible = False

                AboutToolStripMenuItem.Enabled = False
                AboutToolStripMenuItem.Visible = False

                ScanRateToolStripMenuItem.Enabled = False
                ScanRateToolStripMenuItem.Visible = False

                StoreValuesToolStripMenuItem.Enabled = False
                StoreValuesToolStripMenuItem.Visible = False

                MiscToolStripMenuItem.Enabled = False
                MiscToolStripMenuItem.Visible = False

                btnRun.Enabled = False
                btnRun.Visible = False
                btnStop.Visible = False
                cmbCommands.Enabled = False
                cmbCommands.Visible = False
                cmbUnits.Enabled = False
                cmbUnits.Visible = False
                TransmitData.Enabled = True
                txtTransmit.Enabled = True

                rtbReceived.Visible = True
                rtbReceived.Enabled = True
                ReceivedData.Enabled = True
                btnSend.Enabled = False

                Me.Focus()
                Me.Cursor = Cursors.Default

                Exit Sub
            End If

        End If

        ' The connected path, reached after a successful search or directly when blnFoundPPT is
        ' already True.
        ReceivedData.Enabled = True

        btnConnect.Enabled = False
        btnDisconnect.Enabled = True
        btnSend.Enabled = False

        MenuStrip1.Enabled = True
        btnRun.Enabled = True

        cmbCommands.Enabled = True
        cmbUnits.Enabled = True
        TransmitData.Enabled = True
        txtTransmit.Enabled = True

        rtbReceived.Visible = True
        ' The transmit box is prefilled with the address prefix, for example *07, for the user to
        ' type the rest. Setting Text fires txtTransmit_TextChanged, which enables Send, so Send
        ' is disabled again right after.
        txtTransmit.Text = "*" & strID
        btnSend.Enabled = False
        Me.Focus()
        Me.Cursor = Cursors.Default
        ' Lets F1 on the menu strip raise its HelpRequested event, which opens the help contents.
        HelpProvider1.SetShowHelp(MenuStrip1, True)
    End Sub


    ''' <summary>
    ''' The port is released when the form closes. The IsOpen test avoids a second close after Exit
    ''' has already closed it.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If SerialPort1.IsOpen Then
            ' Closing the Serial Port 
            SerialPort1.Close()
        End If

    End Sub

    ''' <summary>
    ''' Opens the selected port with the chosen settings and runs the device search the first time.
    ''' </summary>
    Friend Sub btnConnect_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnConnect.Click
        Me.Cursor = Cursors.WaitCursor
        ' Let's connect this COM Port 
        SerialPort1.PortName = cmbPort.Text
        SerialPort1.BaudRate = CInt(cmbBaud.Text)
        ' The index is cast directly to Parity, which relies on the list order None, Odd, Even.
        SerialPort1.Parity = cmbParity.SelectedIndex
        SerialPort1.StopBits = StopBits.One
        ' No parity uses 8 data bits; Odd or Even uses 7. Each has one stop bit, giving frames
        ' such as 9600 8-N-1 or 9600 7-E-1.
        If SerialPort1.Parity = Parity.None Then
            SerialPort1.DataBits = 8
        Else
            SerialPort1.DataBits = 7
        End If

        Try
            ' An open failure, such as a port held by another program, is reported and the cursor
            ' reset, and the form stays disconnected.
            SerialPort1.Open()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Me.Cursor = Cursors.Default
            Exit Sub
        End Try

        ' Initialize runs only while no address is known. After a successful search, a reconnect
        ' just restores the buttons, so Initialize's index-based list trimming is not applied a
        ' second time.
        If strID = "" Then
            Initialize()
        Else
            btnConnect.Enabled = False
            btnDisconnect.Enabled = True
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Closes the port but keeps strID, so the next Connect skips the search.
    ''' </summary>
    Private Sub btnDisconnect_Click(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles btnDisconnect.Click
        SerialPort1.Close()
        btnConnect.Enabled = True
        btnDisconnect.Enabled = False
        ' Clearing the text fires TextChanged, which enables Send, so Send is disabled only after
        ' this.
        txtTransmit.Text = ""
        btnSend.Enabled = False

    End Sub

    ''' <summary>
    ''' Sends the typed text raw. A CR is appended only when the text has none, so a typed *07P1
    ''' goes out as *07P1 followed by CR.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnSend.Click

        If InStr(txtTransmit.Text, vbCr) = 0 Then
            SerialPort1.Write(txtTransmit.Text & vbCr)
        Else
            SerialPort1.Write(txtTransmit.Text)
        End If

        ' The transmitted line is echoed in red, then the colour is set back to black for the
        ' received text that follows.
        rtbReceived.SelectionColor = Color.Red
        rtbReceived.AppendText((txtTransmit.Text & vbCr).Replace(vbCr, strShownCr))
        rtbReceived.SelectionColor = Color.Black
    End Sub


    ''' <summary>
    ''' Runs off the UI thread, or on the Mono poll thread, and only appends. A reply split over
    ''' several events is joined in strResponse: for example "12.3" and then "4" plus CR are shown
    ''' once as 12.34. A read failure is reported, and the buffer is left as it was.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived

        Try
            strResponse = strResponse & SerialPort1.ReadExisting()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

        ' Before strPPTtype is set nothing is shown, and strResponse keeps growing for Initialize
        ' to read.
        If InStr(strResponse, vbCr) > 0 AndAlso strPPTtype <> "" Then
            If rtbReceived.Visible Then
                UpdateRTB(strResponse)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows received text in rtbReceived, with each CR turned into strShownCr, and scrolls to it.
    ''' When rtbReceived is hidden, the method only empties the buffer.
    ''' </summary>
    Friend Sub UpdateRTB(ByVal strText As String)
        If rtbReceived.Visible = True Then
            ' DataReceived calls this off the UI thread, so the append is marshalled through
            ' BeginInvoke: Invoke would wait for the UI thread, which waits for this thread while it
            ' closes the port. Only this outer call clears strResponse, as the invoked call runs
            ' later, when the next reply may have begun to arrive.
            If rtbReceived.InvokeRequired Then
                Dim d As New AppendRtb(AddressOf UpdateRTB)
                Me.BeginInvoke(d, New Object() {strText})
            Else
                ' On the UI thread the text is shown, and the method returns before the clearing
                ' below; the outer off-thread call does that clearing.
                rtbReceived.AppendText(strText.Replace(vbCr, strShownCr))
                rtbReceived.ScrollToCaret()
                Exit Sub
            End If
        End If
        strResponse = ""
    End Sub

    ''' <summary>
    ''' When the port is open, a different selection is undone. Setting SelectedIndex back raises
    ''' this event again, but then the index equals intIndex, so the warning is not shown twice.
    ''' </summary>
    Private Sub cmbPort_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cmbPort.SelectedIndexChanged
        If Not SerialPort1.IsOpen Then
            SerialPort1.PortName = cmbPort.Text
            intIndex = cmbPort.SelectedIndex
        Else
            If cmbPort.SelectedIndex <> intIndex Then
                MessageBox.Show("Changing Ports only supported if ports are Closed", "Not a good idea to change Ports in mid use", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            cmbPort.SelectedIndex = intIndex
        End If
    End Sub

    Private Sub cmbBaud_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cmbBaud.SelectedIndexChanged
        ' CInt converts the selected text; every rate in the list is a whole number.
        SerialPort1.BaudRate = CInt(cmbBaud.Text)
    End Sub

    ''' <summary>
    ''' Sends the same version query Initialize uses, to one given address, and returns at once
    ''' without waiting for a reply.
    ''' </summary>
    Friend Sub FindPPT(ByVal ID As String)
        SerialPort1.Write("*" & ID & "V=" & vbCr)

    End Sub
    ''' <summary>
    ''' Spins on the clock until Interval seconds from now, holding the calling thread. Replies
    ''' still arrive meanwhile, because DataReceived and the Mono poll thread run on other threads
    ''' and fill strResponse.
    ''' </summary>
    Friend Sub Wait(ByVal Interval As Single)
        Dim Time As DateTime
        Time = DateAdd(DateInterval.Second, Interval, Now)

        Do
        Loop Until Now >= Time
    End Sub

    Private Sub rtbReceived_TextChanged(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles rtbReceived.TextChanged

    End Sub

    ''' <summary>
    ''' Each read menu item sends a fixed inquiry code through SendInquiry, which adds the address
    ''' and CR. With ID 07, for example, Serial Number sends *07S= followed by CR.
    ''' </summary>
    Private Sub SerialNumberToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles SerialNumberToolStripMenuItem.Click
        SendInquiry("S=")
    End Sub

    Private Sub VersionNumberToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles VersionNumberToolStripMenuItem.Click
        SendInquiry("V=")
    End Sub

    Private Sub ProductionDateToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                      ByVal e As System.EventArgs) Handles ProductionDateToolStripMenuItem.Click
        SendInquiry("P=")
    End Sub

    Private Sub SoftwareVersionToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles SoftwareVersionToolStripMenuItem.Click
        MessageBox.Show(" Demo Software 3.0.0.13, © 2013, Honeywell, Inc." & vbCrLf & vbCrLf & _
                        "This program may not be distributed, or used," & vbCrLf & _
                        "as an essential component of any commercial product.", _
                        "About This Software", _
                         MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Cancel keeps the program running. OK closes the port first, and FormClosing's IsOpen check
    ''' then skips a second close.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, _
                                            ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Dim answer As DialogResult
        answer = MessageBox.Show("Unsaved Parameter Changes Will be lost", _
                                 "Are you sure?", _
                                 MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

        If answer = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        Else
            ' Closing the Serial Port 
            SerialPort1.Close()

        End If
        Me.Close()
    End Sub


    ''' <summary>
    ''' A PPT2 gets a number ten times larger for the same menu choice: 0.1 gives I=M1000 on a PPT2
    ''' and I=M100 on other devices. The whole-number rates 1 to 10 use I=R with the same value for
    ''' every device.
    ''' </summary>
    Private Sub Rate0_1ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Rate0_1ToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            SendCommand("I=M1000")
        Else
            SendCommand("I=M100")
        End If
    End Sub

    Private Sub Rate0_2ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Rate0_2ToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            SendCommand("I=M500")
        Else
            SendCommand("I=M50")
        End If
    End Sub

    Private Sub Rate0_5ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles Rate0_5ToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            SendCommand("I=M200")
        Else
            SendCommand("I=M20")
        End If
    End Sub

    Private Sub Rate1ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles Rate1ToolStripMenuItem.Click
        SendCommand("I=R1")
    End Sub

    Private Sub Rate2ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles Rate2ToolStripMenuItem.Click
        SendCommand("I=R2")
    End Sub

    Private Sub Rate5ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles Rate5ToolStripMenuItem.Click
        SendCommand("I=R5")
    End Sub

    Private Sub Rate10ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles Rate10ToolStripMenuItem.Click
        SendCommand("I=R10")
    End Sub

    ''' <summary>
    ''' At most 8 characters are accepted; longer input is refused and nothing is sent. The value is
    ''' written through SendCommand, which sends WE before it.
    ''' </summary>
    Private Sub StoreAValueToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles StoreAValueToolStripMenuItem.Click
        strParameter = InputBox("Enter 1 to 8 characters, a space defines the end of contents", "Your A contents entered now")
        If Len(strParameter) > 8 Then
            MessageBox.Show("Too many characters in your response", "Response Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            sMsg = "A=" & strParameter
            SendCommand(sMsg)
        End If
    End Sub

    Private Sub ReadAValueToolStripMenuItem1_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ReadAValueToolStripMenuItem1.Click
        SendInquiry("A=")
    End Sub

    ''' <summary>
    ''' Same length rule as the A store, writing B=.
    ''' </summary>
    Private Sub StoreBValueToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles StoreBValueToolStripMenuItem.Click
        strParameter = InputBox("Enter 1 to 8 characters, a space will terminate the contents", "Your B contents entered now")
        If Len(strParameter) > 8 Then
            MessageBox.Show("Too many characters in your response", "Response Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            sMsg = "B=" & strParameter
            SendCommand(sMsg)
        End If
    End Sub

    Private Sub ReadBValueToolStripMenuItem1_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles ReadBValueToolStripMenuItem1.Click
        SendInquiry("B=")
    End Sub

    ''' <summary>
    ''' Limits depend on the device type: a PPT2 accepts 0 to 5000, a PPT 0 to 100. IsNumeric is
    ''' tested first and OrElse stops there, so CInt never sees non-numeric text. An out-of-range
    ''' value is refused and nothing is sent.
    ''' </summary>
    Private Sub HighLevelToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles HighLevelToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            strParameter = InputBox("Enter a value between 0 and 5000", "Your H= value entered now")

            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 5000 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        ElseIf strPPTtype = "PPT" Then
            strParameter = InputBox("Enter a value between 0 and 100% of 5.00 Volts", "Your H= value entered now")
            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 100 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        sMsg = "H=" & strParameter
        SendCommand(sMsg)

    End Sub

    ''' <summary>
    ''' The upper limits are one less than those of H=: 4999 for a PPT2 and 99 for a PPT.
    ''' </summary>
    Private Sub LowLevelToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) Handles LowLevelToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            strParameter = InputBox("Enter a value between 0 and 4999", "Your L= value entered now")

            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 4999 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        ElseIf strPPTtype = "PPT" Then
            strParameter = InputBox("Enter a value between 0 and 99% of 5.00 Volts", "Your L= value entered now")
            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 99 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If

        sMsg = "L=" & strParameter
        SendCommand(sMsg)

    End Sub

    ''' <summary>
    ''' The offset is limited to 0 to 2000 on a PPT2 and 0 to 100 on a PPT, checked the same way as
    ''' H=.
    ''' </summary>
    Private Sub OffsetWindowToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles OffsetWindowToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            strParameter = InputBox("Enter a value between 0 and 2000", "Your O= value entered now")

            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 2000 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        ElseIf strPPTtype = "PPT" Then
            strParameter = InputBox("Enter a value between 0 and 100", "Your O= value entered now")

            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 100 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        End If

        sMsg = "O=" & strParameter
        SendCommand(sMsg)

    End Sub

    ''' <summary>
    ''' The width uses the same limits as the offset: 0 to 2000 on a PPT2 and 0 to 100 on a PPT.
    ''' </summary>
    Private Sub WidthWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WidthWindowToolStripMenuItem.Click
        If strPPTtype = "PPT2" Then
            strParameter = InputBox("Enter a value between 0 and 2000", "Your W= value entered now")

            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 2000 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        ElseIf strPPTtype = "PPT" Then
            strParameter = InputBox("Enter a value between 0 and 100", "Your W= value entered now")

            If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 100 Then
                MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        End If

        sMsg = "W=" & strParameter
        SendCommand(sMsg)
    End Sub

    Private Sub ReadStatusToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles ReadStatusToolStripMenuItem.Click
        SendInquiry("RS")
    End Sub

    Private Sub PowerUpModeToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles PowerUpModeToolStripMenuItem.Click
        SendInquiry("MO")
    End Sub

    Private Sub CheckEEPROMToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles CheckEEPROMToolStripMenuItem.Click
        SendInquiry("CK")
    End Sub

    ''' <summary>
    ''' After SP=ALL, strOrigID takes the current address, so a later Reset uP (IN=R) switches the
    ''' program back to this address.
    ''' </summary>
    Private Sub StoreParametersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreParametersToolStripMenuItem.Click

        SendCommand("SP=ALL")
        strOrigID = strID
    End Sub

    Private Sub AerospacePlymouthHomePageToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                                ByVal e As System.EventArgs) Handles AerospacePlymouthHomePageToolStripMenuItem.Click
        VisitLink(PlyWebAddress)
    End Sub

    Private Sub PressureTransducerPortalToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                                ByVal e As System.EventArgs) Handles PressureTransducerPortalToolStripMenuItem.Click
        VisitLink(PressureWeb)
    End Sub

    ''' <summary>
    ''' Dispatches on the position built in frmMain_Load. Separator and blank positions (0, 8, 13,
    ''' 18) send nothing.
    ''' </summary>
    Private Sub cmbCommands_SelectedIndexChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) Handles cmbCommands.SelectedIndexChanged
        Select Case cmbCommands.SelectedIndex

            Case 0
                ' Do nothing
            Case 1
                SendInquiry("P1")
            Case 2
                SendInquiry("T1")

            ' Item 3 becomes dashes on a PPT2, so the text check stops T3 being sent there.
            Case 3
                If cmbCommands.SelectedItem.ToString = "Temp  °F" Then
                    SendInquiry("T3")
                End If

            ' Address change. The range 0 to 89 matches the addresses the search probes, and a
            ' single digit is padded, so 7 becomes 07. ID= goes to the old address first; only
            ' then does strID change, so later commands use the new one.
            Case 4
                strParameter = InputBox("Enter a value between 0 and 89", "Your new ID value entered now")

                If Not IsNumeric(strParameter) OrElse 0 > CInt(strParameter) OrElse CInt(strParameter) > 89 Then
                    MessageBox.Show("Improper value entered.  No change made", "Invalid Input", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If strParameter.Length = 1 Then
                    strParameter = "0" & strParameter
                End If
                sMsg = "ID=" & strParameter
                SendCommand(sMsg)
                strID = strParameter
                ' SendCommand rewrote the transmit text, which enabled Send, so it is disabled
                ' again here.
                btnSend.Enabled = False

            ' Initialize may have replaced item 5 with dashes, in which case T= is not sent.
            Case 5
                If cmbCommands.SelectedItem.ToString = "Tare Value  (%)" Then
                    SendInquiry("T=")
                End If

            Case 6
                SendInquiry("DU")
            Case 7
                SendInquiry("U=")

            Case 8
                ' Do nothing
            Case 9
                SendInquiry("V=")
            Case 10
                SendInquiry("S=")
            Case 11
                SendInquiry("P=")
            Case 12
                SendInquiry("M=")

            Case 13
                '  Do Nothing
            Case 14
                SendInquiry("A=")
            Case 15
                SendInquiry("B=")
            Case 16
                SendInquiry("C=")
            Case 17
                SendInquiry("D=")

            Case 18
                '  Do Nothing
            Case 19
                SendInquiry("CK")
            Case 20
                SendInquiry("RS")
            Case 21
                SendInquiry("IN")
            ' After IN=R, the address reverts to strOrigID (the one found by the search or last
            ' stored with SP=ALL), and the transmit box is refilled with that prefix.
            Case 22
                SendInquiry("IN=R")
                strID = strOrigID
                txtTransmit.Text = "*" & strID
                btnSend.Enabled = False
        End Select

    End Sub

    Private Sub cmbUnits_SelectedIndexChanged(ByVal sender As System.Object, _
                                              ByVal e As System.EventArgs) Handles cmbUnits.SelectedIndexChanged
        ' Sends DU= with the chosen unit text, for example DU=PSI, preceded by WE through
        ' SendCommand.
        SendCommand("DU=" & cmbUnits.SelectedItem)
        btnSend.Enabled = False
    End Sub

    ''' <summary>
    ''' Sends a read-type code with the address and a CR; for example, ID 07 and P1 give *07P1
    ''' followed by CR. The line is echoed in red and left in the transmit box without the CR. Send
    ''' is enabled last so the user can repeat it, and btnSend adds the CR back.
    ''' </summary>
    Friend Sub SendInquiry(ByVal Inquire As String)
        Dim tmpCommand As String

        tmpCommand = "*" & strID & Inquire & vbCr
        SerialPort1.Write(tmpCommand)
        rtbReceived.SelectionColor = Color.Red
        txtTransmit.Text = "*" & strID & Inquire
        rtbReceived.AppendText(tmpCommand.Replace(vbCr, strShownCr))
        rtbReceived.SelectionColor = Color.Black
        btnSend.Enabled = True
    End Sub

    ''' <summary>
    ''' Writes two lines back to back, with no wait between them: first *ID followed by WE, then the
    ''' command, for example *07WE and then *07DU=PSI, each ending in CR. Both are echoed in red,
    ''' and the view is scrolled to the end.
    ''' </summary>
    Friend Sub SendCommand(ByVal cmd As String)
        Dim tmpCommand As String
        ' Wake it up
        tmpCommand = "*" & strID & "WE" & vbCr
        SerialPort1.Write(tmpCommand)
        rtbReceived.SelectionColor = Color.Red
        txtTransmit.Text = "*" & strID & "WE"
        rtbReceived.AppendText(tmpCommand.Replace(vbCr, strShownCr))

        tmpCommand = "*" & strID & cmd & vbCr
        SerialPort1.Write(tmpCommand)
        btnSend.Enabled = False
        txtTransmit.Text = "*" & strID & cmd
        rtbReceived.SelectionColor = Color.Red
        rtbReceived.AppendText(tmpCommand.Replace(vbCr, strShownCr))
        rtbReceived.SelectionColor = Color.Black
        rtbReceived.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Sends IN to end a run started by btnRun, and re-enables the same controls btnRun disabled.
    ''' </summary>
    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        SendInquiry("IN")
        btnStop.Enabled = False
        txtTransmit.Enabled = True
        btnDisconnect.Enabled = True
        cmbBaud.Enabled = True
        cmbPort.Enabled = True
        cmbParity.Enabled = True
        cmbUnits.Enabled = True
        cmbCommands.Enabled = True
        MenuStrip1.Enabled = True
        btnRun.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Locks port settings, command lists and menus for the duration of the run, so nothing changes
    ''' the port or sends other commands mid-run. P2 starts the run, and btnStop is the only control
    ''' left enabled to end it.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        btnRun.Enabled = False
        btnSend.Enabled = False
        txtTransmit.Enabled = False
        btnDisconnect.Enabled = False
        cmbBaud.Enabled = False
        cmbPort.Enabled = False
        cmbParity.Enabled = False
        cmbUnits.Enabled = False
        cmbCommands.Enabled = False
        btnStop.Enabled = True
        MenuStrip1.Enabled = False
        Me.Cursor = Cursors.AppStarting

        SendInquiry("P2")
    End Sub

    ''' <summary>
    ''' Any text change enables Send, so code that wants Send off must disable it after setting
    ''' Text.
    ''' </summary>
    Private Sub txtTransmit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTransmit.TextChanged
        btnSend.Enabled = True
    End Sub

    Private Sub cmbParity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbParity.SelectedIndexChanged

        ' Stores the chosen parity index.
        intParity = cmbParity.SelectedIndex

    End Sub

    ''' <summary>
    ''' Hands a web address or mailto link to the system to open. On .NET this is Process.Start with
    ''' the string; under Mono, xdg-open is started with it as the argument. On failure, InStr picks
    ''' the wording: a nonzero position, such as 1 for a mailto link, converts to True.
    ''' </summary>
    Friend Sub VisitLink(ByVal WebSite As String)
        Try
            Me.Cursor = Cursors.AppStarting

            ' Debian's Mono starts no program for an address, so there xdg-open is started by name.
            If Not blnMono Then System.Diagnostics.Process.Start(WebSite) Else System.Diagnostics.Process.Start("xdg-open", WebSite)

        Catch ex As Exception
            If InStr(WebSite, "mailto") Then
                MessageBox.Show("We had an error trying to e-mail customer service at " & WebSite & vbCrLf & ex.ToString, "Failure trying to reach Honeywell", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("We had an error trying to reach " & WebSite & vbCrLf & ex.ToString, "Failure trying to reach Honeywell", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Finally
            ' The cursor is restored on both success and failure.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ReadOffsetWindowToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                        ByVal e As System.EventArgs) Handles ReadOffsetWindowToolStripMenuItem.Click
        SendInquiry("O=")
    End Sub

    Private Sub ReadWidthWindowToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                       ByVal e As System.EventArgs) Handles ReadWidthWindowToolStripMenuItem.Click
        SendInquiry("W=")
    End Sub

    Private Sub ReadAValueToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs)
        MessageBox.Show("No intention to implement", "Intend to Delete", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub ReadHighLevelToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                     ByVal e As System.EventArgs) Handles ReadHighLevelToolStripMenuItem.Click
        SendInquiry("H=")
    End Sub

    Private Sub ReadLowLevelToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) Handles ReadLowLevelToolStripMenuItem.Click
        SendInquiry("L=")
    End Sub

    Private Sub EmailCustomerSupportToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                            ByVal e As System.EventArgs) Handles EmailCustomerSupportToolStripMenuItem.Click
        VisitLink(TechSupport)
    End Sub

    Private Sub PressureTransducerLiteratureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PressureTransducerLiteratureToolStripMenuItem.Click
        VisitLink(PressureLiterature)
    End Sub

    Private Sub SerialPort1_ErrorReceived(ByVal sender As System.Object, _
                                          ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived

        ' Shows one box for each reported error type; SerialError values not listed here show
        ' nothing.
        Select Case e.EventType
            Case SerialError.Frame
                MessageBox.Show("Framing error.  Check Mismatched COM Settings/adaptor and re-start this program", "COM Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case SerialError.Overrun
                MessageBox.Show("Character buffer overrun.", "COM Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case SerialError.RXOver
                MessageBox.Show("Input buffer overflow.", "COM Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case SerialError.RXParity
                MessageBox.Show("Parity error.", "COM Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Case SerialError.TXFull
                MessageBox.Show("Output buffer full.", "COM Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

    End Sub

    Private Sub StoreCValueToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                   ByVal e As System.EventArgs) Handles StoreCValueToolStripMenuItem.Click
        strParameter = InputBox("Enter 1 to 8 characters, a space will terminate the contents", "Your C contents entered now")
        If Len(strParameter) > 8 Then
            MessageBox.Show("Too many characters in your response", "Response Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            sMsg = "C=" & strParameter
            SendCommand(sMsg)
        End If
    End Sub

    Private Sub StoreDValueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreDValueToolStripMenuItem.Click
        strParameter = InputBox("Enter 1 to 8 characters, a space will terminate the contents", "Your D contents entered now")
        If Len(strParameter) > 8 Then
            MessageBox.Show("Too many characters in your response", "Response Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            sMsg = "D=" & strParameter
            SendCommand(sMsg)
        End If
    End Sub


    Private Sub ReadCValueToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles ReadCValueToolStripMenuItem.Click
        SendInquiry("C=")
    End Sub

    Private Sub ReadDValueToolStripMenuItem_Click(ByVal sender As System.Object, _
                                                  ByVal e As System.EventArgs) Handles ReadDValueToolStripMenuItem.Click
        SendInquiry("D=")
    End Sub

    Private Sub MenuStrip1_HelpRequested(ByVal sender As System.Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles MenuStrip1.HelpRequested
        ' Opens the table of contents of the help file named in HelpProvider1.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, Windows.Forms.HelpNavigator.TableOfContents)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ' Simulates the F1 key, so the menu item takes the same help route as the key.
        System.Windows.Forms.SendKeys.Send("{F1}")
    End Sub

End Class
