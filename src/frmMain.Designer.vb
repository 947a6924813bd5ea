<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.btnDisconnect = New System.Windows.Forms.Button()
        Me.cmbPort = New System.Windows.Forms.ComboBox()
        Me.cmbBaud = New System.Windows.Forms.ComboBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.lblBaud = New System.Windows.Forms.Label()
        Me.TransmitData = New System.Windows.Forms.GroupBox()
        Me.txtTransmit = New System.Windows.Forms.TextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.ReceivedData = New System.Windows.Forms.GroupBox()
        Me.rtbReceived = New System.Windows.Forms.RichTextBox()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.lblParity = New System.Windows.Forms.Label()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SerialNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VersionNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductionDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SoftwareVersionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScanRateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate0_1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate0_2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate0_5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Rate10ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SamplesSecondToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommunicationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FactoryDefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BaudToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BitsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoParityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopBitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreAValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadAValueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreBValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadBValueToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.StoreCValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadCValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreDValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadDValueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HighLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadHighLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LowLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadLowLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.OffsetWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadOffsetWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WidthWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadWidthWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MiscToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadStatusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PowerUpModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckEEPROMToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.StoreParametersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HoneywellOnTheWebToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AerospacePlymouthHomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PressureTransducerPortalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PressureTransducerLiteratureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmailCustomerSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbUnits = New System.Windows.Forms.ComboBox()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.cmbCommands = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.TransmitData.SuspendLayout()
        Me.ReceivedData.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnConnect
        '
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.btnConnect, "html\hs275.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.btnConnect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnConnect.Location = New System.Drawing.Point(86, 94)
        Me.btnConnect.Name = "btnConnect"
        Me.HelpProvider1.SetShowHelp(Me.btnConnect, True)
        Me.btnConnect.Size = New System.Drawing.Size(90, 33)
        Me.btnConnect.TabIndex = 0
        Me.btnConnect.Text = "Connect"
        Me.ToolTip1.SetToolTip(Me.btnConnect, "Connect to selected COM Port")
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'btnDisconnect
        '
        Me.btnDisconnect.Enabled = False
        Me.btnDisconnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.btnDisconnect, "html\hs290.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.btnDisconnect, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnDisconnect.Location = New System.Drawing.Point(230, 94)
        Me.btnDisconnect.Name = "btnDisconnect"
        Me.HelpProvider1.SetShowHelp(Me.btnDisconnect, True)
        Me.btnDisconnect.Size = New System.Drawing.Size(99, 33)
        Me.btnDisconnect.TabIndex = 1
        Me.btnDisconnect.Text = "Disconnect"
        Me.ToolTip1.SetToolTip(Me.btnDisconnect, "Close Open COM port")
        Me.btnDisconnect.UseVisualStyleBackColor = True
        '
        'cmbPort
        '
        Me.cmbPort.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbPort, "html\hs245.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbPort, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbPort.Location = New System.Drawing.Point(84, 51)
        Me.cmbPort.Name = "cmbPort"
        Me.HelpProvider1.SetShowHelp(Me.cmbPort, True)
        Me.cmbPort.Size = New System.Drawing.Size(92, 21)
        Me.cmbPort.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmbPort, "Select COM Port you want to use.")
        '
        'cmbBaud
        '
        Me.cmbBaud.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbBaud, "html\hs255.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbBaud, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbBaud.Location = New System.Drawing.Point(335, 51)
        Me.cmbBaud.Name = "cmbBaud"
        Me.HelpProvider1.SetShowHelp(Me.cmbBaud, True)
        Me.cmbBaud.Size = New System.Drawing.Size(106, 21)
        Me.cmbBaud.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmbBaud, "Default is 9600")
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort.Location = New System.Drawing.Point(13, 56)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(65, 16)
        Me.lblPort.TabIndex = 4
        Me.lblPort.Text = "COM Port"
        '
        'lblBaud
        '
        Me.lblBaud.AutoSize = True
        Me.lblBaud.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBaud.Location = New System.Drawing.Point(257, 56)
        Me.lblBaud.Name = "lblBaud"
        Me.lblBaud.Size = New System.Drawing.Size(72, 16)
        Me.lblBaud.TabIndex = 5
        Me.lblBaud.Text = "Baud Rate"
        '
        'TransmitData
        '
        Me.TransmitData.Controls.Add(Me.txtTransmit)
        Me.TransmitData.Controls.Add(Me.btnSend)
        Me.TransmitData.Enabled = False
        Me.TransmitData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TransmitData.Location = New System.Drawing.Point(12, 159)
        Me.TransmitData.Name = "TransmitData"
        Me.TransmitData.Size = New System.Drawing.Size(446, 83)
        Me.TransmitData.TabIndex = 6
        Me.TransmitData.TabStop = False
        Me.TransmitData.Text = "Transmit:  Command / Inquiry"
        '
        'txtTransmit
        '
        Me.txtTransmit.Enabled = False
        Me.txtTransmit.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.txtTransmit, "html\hs340.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.txtTransmit, System.Windows.Forms.HelpNavigator.Topic)
        Me.txtTransmit.Location = New System.Drawing.Point(72, 37)
        Me.txtTransmit.Multiline = True
        Me.txtTransmit.Name = "txtTransmit"
        Me.HelpProvider1.SetShowHelp(Me.txtTransmit, True)
        Me.txtTransmit.Size = New System.Drawing.Size(218, 20)
        Me.txtTransmit.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtTransmit, "You may enter commands here." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please see Help content about this Control.")
        '
        'btnSend
        '
        Me.btnSend.Enabled = False
        Me.HelpProvider1.SetHelpKeyword(Me.btnSend, "html\hs345.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.btnSend, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSend.Location = New System.Drawing.Point(354, 29)
        Me.btnSend.Name = "btnSend"
        Me.HelpProvider1.SetShowHelp(Me.btnSend, True)
        Me.btnSend.Size = New System.Drawing.Size(75, 34)
        Me.btnSend.TabIndex = 0
        Me.btnSend.Text = "Send"
        Me.ToolTip1.SetToolTip(Me.btnSend, "Send a manually entered command/inquiry." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Or repeat " & _
                "an existing command / inquiry." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Command seque" & _
                "nces of 2 or more commands " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "cannot be sent using this button.")
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'ReceivedData
        '
        Me.ReceivedData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReceivedData.Controls.Add(Me.rtbReceived)
        Me.ReceivedData.Enabled = False
        Me.ReceivedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReceivedData.Location = New System.Drawing.Point(12, 261)
        Me.ReceivedData.MinimumSize = New System.Drawing.Size(200, 100)
        Me.ReceivedData.Name = "ReceivedData"
        Me.ReceivedData.Size = New System.Drawing.Size(446, 241)
        Me.ReceivedData.TabIndex = 7
        Me.ReceivedData.TabStop = False
        Me.ReceivedData.Text = "Received Data           (Transmitted Content is in Red)"
        '
        'rtbReceived
        '
        Me.rtbReceived.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbReceived.AutoWordSelection = True
        Me.rtbReceived.BackColor = System.Drawing.SystemColors.Window
        Me.rtbReceived.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbReceived.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.HelpProvider1.SetHelpKeyword(Me.rtbReceived, "html\hs350.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.rtbReceived, System.Windows.Forms.HelpNavigator.Topic)
        Me.rtbReceived.Location = New System.Drawing.Point(70, 25)
        Me.rtbReceived.MinimumSize = New System.Drawing.Size(100, 50)
        Me.rtbReceived.Name = "rtbReceived"
        Me.HelpProvider1.SetShowHelp(Me.rtbReceived, True)
        Me.rtbReceived.Size = New System.Drawing.Size(309, 190)
        Me.rtbReceived.TabIndex = 0
        Me.rtbReceived.Text = ""
        Me.ToolTip1.SetToolTip(Me.rtbReceived, "Commands / Inquiries shown in red." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Responses shown in black." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You can Copy (CTRL+C" & _
                ") then Paste (CTRL+V) the contents into" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a separate document. ")
        Me.rtbReceived.Visible = False
        '
        'SerialPort1
        '
        If Not blnMono Then Me.SerialPort1.ParityReplace = CType(37, Byte)
        Me.SerialPort1.ReadTimeout = 300
        Me.SerialPort1.WriteTimeout = 250
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParity.Location = New System.Drawing.Point(556, 56)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(42, 16)
        Me.lblParity.TabIndex = 8
        Me.lblParity.Text = "Parity"
        '
        'cmbParity
        '
        Me.cmbParity.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbParity, "html\hs265.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbParity, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbParity.Location = New System.Drawing.Point(600, 51)
        Me.cmbParity.Name = "cmbParity"
        Me.HelpProvider1.SetShowHelp(Me.cmbParity, True)
        Me.cmbParity.Size = New System.Drawing.Size(121, 21)
        Me.cmbParity.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmbParity, "Default is None")
        '
        'MenuStrip1
        '
        Me.HelpProvider1.SetHelpKeyword(Me.MenuStrip1, "html\hs360.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.MenuStrip1, System.Windows.Forms.HelpNavigator.Topic)
        Me.HelpProvider1.SetHelpString(Me.MenuStrip1, "")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuitToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ScanRateToolStripMenuItem, Me.CommunicationsToolStripMenuItem, Me.StoreValuesToolStripMenuItem, Me.AnalogToolStripMenuItem, Me.MiscToolStripMenuItem, Me.HoneywellOnTheWebToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.HelpProvider1.SetShowHelp(Me.MenuStrip1, True)
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.AutoToolTip = True
        Me.QuitToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.QuitToolStripMenuItem.Text = "&Quit"
        Me.QuitToolStripMenuItem.ToolTipText = "Quit and Exit"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.ToolTipText = "Unsaved Parameter Changes will be Lost"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.AutoToolTip = True
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SerialNumberToolStripMenuItem, Me.VersionNumberToolStripMenuItem, Me.ProductionDateToolStripMenuItem, Me.SoftwareVersionToolStripMenuItem})
        Me.AboutToolStripMenuItem.Enabled = False
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "&About"
        Me.AboutToolStripMenuItem.ToolTipText = "About Transducer:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Serial Number" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Firmware Version" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "    Production Date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Demo Software" & _
                " Version" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'SerialNumberToolStripMenuItem
        '
        Me.SerialNumberToolStripMenuItem.Name = "SerialNumberToolStripMenuItem"
        Me.SerialNumberToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SerialNumberToolStripMenuItem.Text = "Serial Number"
        '
        'VersionNumberToolStripMenuItem
        '
        Me.VersionNumberToolStripMenuItem.Name = "VersionNumberToolStripMenuItem"
        Me.VersionNumberToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.VersionNumberToolStripMenuItem.Text = "Version Number"
        '
        'ProductionDateToolStripMenuItem
        '
        Me.ProductionDateToolStripMenuItem.Name = "ProductionDateToolStripMenuItem"
        Me.ProductionDateToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ProductionDateToolStripMenuItem.Text = "Production Date"
        '
        'SoftwareVersionToolStripMenuItem
        '
        Me.SoftwareVersionToolStripMenuItem.Name = "SoftwareVersionToolStripMenuItem"
        Me.SoftwareVersionToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SoftwareVersionToolStripMenuItem.Text = "Software Version"
        '
        'ScanRateToolStripMenuItem
        '
        Me.ScanRateToolStripMenuItem.AutoToolTip = True
        Me.ScanRateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Rate0_1ToolStripMenuItem, Me.Rate0_2ToolStripMenuItem, Me.Rate0_5ToolStripMenuItem, Me.Rate1ToolStripMenuItem, Me.Rate2ToolStripMenuItem, Me.Rate5ToolStripMenuItem, Me.Rate10ToolStripMenuItem, Me.ToolStripSeparator1, Me.SamplesSecondToolStripMenuItem})
        Me.ScanRateToolStripMenuItem.Enabled = False
        Me.ScanRateToolStripMenuItem.Name = "ScanRateToolStripMenuItem"
        Me.ScanRateToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.ScanRateToolStripMenuItem.Text = "&ScanRate"
        Me.ScanRateToolStripMenuItem.ToolTipText = "Reading Rate(s) for the Pressure Transduce"
        '
        'Rate0_1ToolStripMenuItem
        '
        Me.Rate0_1ToolStripMenuItem.Name = "Rate0_1ToolStripMenuItem"
        Me.Rate0_1ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate0_1ToolStripMenuItem.Text = "0.1"
        Me.Rate0_1ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'Rate0_2ToolStripMenuItem
        '
        Me.Rate0_2ToolStripMenuItem.Name = "Rate0_2ToolStripMenuItem"
        Me.Rate0_2ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate0_2ToolStripMenuItem.Text = "0.2"
        Me.Rate0_2ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'Rate0_5ToolStripMenuItem
        '
        Me.Rate0_5ToolStripMenuItem.Name = "Rate0_5ToolStripMenuItem"
        Me.Rate0_5ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate0_5ToolStripMenuItem.Text = "0.5"
        Me.Rate0_5ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'Rate1ToolStripMenuItem
        '
        Me.Rate1ToolStripMenuItem.Name = "Rate1ToolStripMenuItem"
        Me.Rate1ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate1ToolStripMenuItem.Text = "1"
        Me.Rate1ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'Rate2ToolStripMenuItem
        '
        Me.Rate2ToolStripMenuItem.Name = "Rate2ToolStripMenuItem"
        Me.Rate2ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate2ToolStripMenuItem.Text = "2"
        Me.Rate2ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'Rate5ToolStripMenuItem
        '
        Me.Rate5ToolStripMenuItem.Name = "Rate5ToolStripMenuItem"
        Me.Rate5ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate5ToolStripMenuItem.Text = "5"
        Me.Rate5ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'Rate10ToolStripMenuItem
        '
        Me.Rate10ToolStripMenuItem.Name = "Rate10ToolStripMenuItem"
        Me.Rate10ToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.Rate10ToolStripMenuItem.Text = "10"
        Me.Rate10ToolStripMenuItem.ToolTipText = "samples/second"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(159, 6)
        '
        'SamplesSecondToolStripMenuItem
        '
        Me.SamplesSecondToolStripMenuItem.Name = "SamplesSecondToolStripMenuItem"
        Me.SamplesSecondToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.SamplesSecondToolStripMenuItem.Text = "Samples/Second"
        '
        'CommunicationsToolStripMenuItem
        '
        Me.CommunicationsToolStripMenuItem.AutoToolTip = True
        Me.CommunicationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FactoryDefaultToolStripMenuItem, Me.BaudToolStripMenuItem, Me.BitsToolStripMenuItem, Me.NoParityToolStripMenuItem, Me.StopBitToolStripMenuItem})
        Me.CommunicationsToolStripMenuItem.Enabled = False
        Me.CommunicationsToolStripMenuItem.Name = "CommunicationsToolStripMenuItem"
        Me.CommunicationsToolStripMenuItem.Size = New System.Drawing.Size(111, 20)
        Me.CommunicationsToolStripMenuItem.Text = "&Communications"
        Me.CommunicationsToolStripMenuItem.ToolTipText = "Default Communication Parameters"
        '
        'FactoryDefaultToolStripMenuItem
        '
        Me.FactoryDefaultToolStripMenuItem.Name = "FactoryDefaultToolStripMenuItem"
        Me.FactoryDefaultToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.FactoryDefaultToolStripMenuItem.Text = "Factory Default Values (Reference Only):"
        '
        'BaudToolStripMenuItem
        '
        Me.BaudToolStripMenuItem.Name = "BaudToolStripMenuItem"
        Me.BaudToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.BaudToolStripMenuItem.Text = "9600 Baud"
        '
        'BitsToolStripMenuItem
        '
        Me.BitsToolStripMenuItem.Name = "BitsToolStripMenuItem"
        Me.BitsToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.BitsToolStripMenuItem.Text = "8 Bits"
        '
        'NoParityToolStripMenuItem
        '
        Me.NoParityToolStripMenuItem.Name = "NoParityToolStripMenuItem"
        Me.NoParityToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.NoParityToolStripMenuItem.Text = "No Parity"
        '
        'StopBitToolStripMenuItem
        '
        Me.StopBitToolStripMenuItem.Name = "StopBitToolStripMenuItem"
        Me.StopBitToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
        Me.StopBitToolStripMenuItem.Text = "1 Stop Bit"
        '
        'StoreValuesToolStripMenuItem
        '
        Me.StoreValuesToolStripMenuItem.AutoToolTip = True
        Me.StoreValuesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StoreAValueToolStripMenuItem, Me.StoreBValueToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripSeparator6, Me.StoreCValueToolStripMenuItem, Me.StoreDValueToolStripMenuItem})
        Me.StoreValuesToolStripMenuItem.Enabled = False
        Me.StoreValuesToolStripMenuItem.Name = "StoreValuesToolStripMenuItem"
        Me.StoreValuesToolStripMenuItem.Size = New System.Drawing.Size(120, 20)
        Me.StoreValuesToolStripMenuItem.Text = "Store / Read &Values"
        Me.StoreValuesToolStripMenuItem.ToolTipText = "User Availabe EEPROM Locations"
        '
        'StoreAValueToolStripMenuItem
        '
        Me.StoreAValueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadAValueToolStripMenuItem1})
        Me.StoreAValueToolStripMenuItem.Name = "StoreAValueToolStripMenuItem"
        Me.StoreAValueToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.StoreAValueToolStripMenuItem.Text = "Store A Value"
        '
        'ReadAValueToolStripMenuItem1
        '
        Me.ReadAValueToolStripMenuItem1.Name = "ReadAValueToolStripMenuItem1"
        Me.ReadAValueToolStripMenuItem1.Size = New System.Drawing.Size(143, 22)
        Me.ReadAValueToolStripMenuItem1.Text = "Read A Value"
        '
        'StoreBValueToolStripMenuItem
        '
        Me.StoreBValueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadBValueToolStripMenuItem1})
        Me.StoreBValueToolStripMenuItem.Name = "StoreBValueToolStripMenuItem"
        Me.StoreBValueToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.StoreBValueToolStripMenuItem.Text = "Store B Value"
        '
        'ReadBValueToolStripMenuItem1
        '
        Me.ReadBValueToolStripMenuItem1.Name = "ReadBValueToolStripMenuItem1"
        Me.ReadBValueToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.ReadBValueToolStripMenuItem1.Text = "Read B Value"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(141, 6)
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(141, 6)
        '
        'StoreCValueToolStripMenuItem
        '
        Me.StoreCValueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadCValueToolStripMenuItem})
        Me.StoreCValueToolStripMenuItem.Name = "StoreCValueToolStripMenuItem"
        Me.StoreCValueToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.StoreCValueToolStripMenuItem.Text = "Store C Value"
        '
        'ReadCValueToolStripMenuItem
        '
        Me.ReadCValueToolStripMenuItem.Name = "ReadCValueToolStripMenuItem"
        Me.ReadCValueToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ReadCValueToolStripMenuItem.Text = "Read C Value"
        '
        'StoreDValueToolStripMenuItem
        '
        Me.StoreDValueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadDValueToolStripMenuItem})
        Me.StoreDValueToolStripMenuItem.Name = "StoreDValueToolStripMenuItem"
        Me.StoreDValueToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.StoreDValueToolStripMenuItem.Text = "Store D Value"
        '
        'ReadDValueToolStripMenuItem
        '
        Me.ReadDValueToolStripMenuItem.Name = "ReadDValueToolStripMenuItem"
        Me.ReadDValueToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.ReadDValueToolStripMenuItem.Text = "Read D Value"
        '
        'AnalogToolStripMenuItem
        '
        Me.AnalogToolStripMenuItem.AutoToolTip = True
        Me.AnalogToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HighLevelToolStripMenuItem, Me.LowLevelToolStripMenuItem, Me.ToolStripSeparator3, Me.OffsetWindowToolStripMenuItem, Me.WidthWindowToolStripMenuItem, Me.ToolStripSeparator4})
        Me.AnalogToolStripMenuItem.Enabled = False
        Me.AnalogToolStripMenuItem.Name = "AnalogToolStripMenuItem"
        Me.AnalogToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.AnalogToolStripMenuItem.Text = "A&nalog"
        Me.AnalogToolStripMenuItem.ToolTipText = "Analog Related Parameters"
        '
        'HighLevelToolStripMenuItem
        '
        Me.HighLevelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadHighLevelToolStripMenuItem})
        Me.HighLevelToolStripMenuItem.Name = "HighLevelToolStripMenuItem"
        Me.HighLevelToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.HighLevelToolStripMenuItem.Text = "Store High Level"
        '
        'ReadHighLevelToolStripMenuItem
        '
        Me.ReadHighLevelToolStripMenuItem.Name = "ReadHighLevelToolStripMenuItem"
        Me.ReadHighLevelToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ReadHighLevelToolStripMenuItem.Text = "Read High Level"
        '
        'LowLevelToolStripMenuItem
        '
        Me.LowLevelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadLowLevelToolStripMenuItem})
        Me.LowLevelToolStripMenuItem.Name = "LowLevelToolStripMenuItem"
        Me.LowLevelToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.LowLevelToolStripMenuItem.Text = "Store Low Level"
        '
        'ReadLowLevelToolStripMenuItem
        '
        Me.ReadLowLevelToolStripMenuItem.Name = "ReadLowLevelToolStripMenuItem"
        Me.ReadLowLevelToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ReadLowLevelToolStripMenuItem.Text = "Read Low Level"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(180, 6)
        '
        'OffsetWindowToolStripMenuItem
        '
        Me.OffsetWindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadOffsetWindowToolStripMenuItem})
        Me.OffsetWindowToolStripMenuItem.Name = "OffsetWindowToolStripMenuItem"
        Me.OffsetWindowToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.OffsetWindowToolStripMenuItem.Text = "Store Offset Window"
        '
        'ReadOffsetWindowToolStripMenuItem
        '
        Me.ReadOffsetWindowToolStripMenuItem.Name = "ReadOffsetWindowToolStripMenuItem"
        Me.ReadOffsetWindowToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ReadOffsetWindowToolStripMenuItem.Text = "Read Offset window"
        '
        'WidthWindowToolStripMenuItem
        '
        Me.WidthWindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadWidthWindowToolStripMenuItem})
        Me.WidthWindowToolStripMenuItem.Name = "WidthWindowToolStripMenuItem"
        Me.WidthWindowToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.WidthWindowToolStripMenuItem.Text = "Store Width Window"
        '
        'ReadWidthWindowToolStripMenuItem
        '
        Me.ReadWidthWindowToolStripMenuItem.Name = "ReadWidthWindowToolStripMenuItem"
        Me.ReadWidthWindowToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ReadWidthWindowToolStripMenuItem.Text = "Read Width window"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(180, 6)
        '
        'MiscToolStripMenuItem
        '
        Me.MiscToolStripMenuItem.AutoToolTip = True
        Me.MiscToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadStatusToolStripMenuItem, Me.PowerUpModeToolStripMenuItem, Me.CheckEEPROMToolStripMenuItem, Me.ToolStripSeparator5, Me.StoreParametersToolStripMenuItem})
        Me.MiscToolStripMenuItem.Enabled = False
        Me.MiscToolStripMenuItem.Name = "MiscToolStripMenuItem"
        Me.MiscToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.MiscToolStripMenuItem.Text = "&Misc."
        '
        'ReadStatusToolStripMenuItem
        '
        Me.ReadStatusToolStripMenuItem.Name = "ReadStatusToolStripMenuItem"
        Me.ReadStatusToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ReadStatusToolStripMenuItem.Text = "Read Status"
        Me.ReadStatusToolStripMenuItem.ToolTipText = "Check for any indicated errors"
        '
        'PowerUpModeToolStripMenuItem
        '
        Me.PowerUpModeToolStripMenuItem.Name = "PowerUpModeToolStripMenuItem"
        Me.PowerUpModeToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.PowerUpModeToolStripMenuItem.Text = "Power Up Mode"
        '
        'CheckEEPROMToolStripMenuItem
        '
        Me.CheckEEPROMToolStripMenuItem.Name = "CheckEEPROMToolStripMenuItem"
        Me.CheckEEPROMToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CheckEEPROMToolStripMenuItem.Text = "Check EEPROM"
        Me.CheckEEPROMToolStripMenuItem.ToolTipText = "Self Check of EEPROM integrity"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(218, 6)
        '
        'StoreParametersToolStripMenuItem
        '
        Me.StoreParametersToolStripMenuItem.Name = "StoreParametersToolStripMenuItem"
        Me.StoreParametersToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.StoreParametersToolStripMenuItem.Text = "Save All Parameter Changes"
        Me.StoreParametersToolStripMenuItem.ToolTipText = "Save All Parameter Changes"
        '
        'HoneywellOnTheWebToolStripMenuItem
        '
        Me.HoneywellOnTheWebToolStripMenuItem.AutoToolTip = True
        Me.HoneywellOnTheWebToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AerospacePlymouthHomePageToolStripMenuItem, Me.PressureTransducerPortalToolStripMenuItem, Me.PressureTransducerLiteratureToolStripMenuItem, Me.EmailCustomerSupportToolStripMenuItem})
        Me.HoneywellOnTheWebToolStripMenuItem.Name = "HoneywellOnTheWebToolStripMenuItem"
        Me.HoneywellOnTheWebToolStripMenuItem.Size = New System.Drawing.Size(139, 20)
        Me.HoneywellOnTheWebToolStripMenuItem.Text = "Honeywell on the Web"
        Me.HoneywellOnTheWebToolStripMenuItem.ToolTipText = "Honeywell on the Web - Documentation links and Web Portal"
        '
        'AerospacePlymouthHomePageToolStripMenuItem
        '
        Me.AerospacePlymouthHomePageToolStripMenuItem.Name = "AerospacePlymouthHomePageToolStripMenuItem"
        Me.AerospacePlymouthHomePageToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AerospacePlymouthHomePageToolStripMenuItem.Text = "Aerospace Plymouth Home Page"
        '
        'PressureTransducerPortalToolStripMenuItem
        '
        Me.PressureTransducerPortalToolStripMenuItem.Name = "PressureTransducerPortalToolStripMenuItem"
        Me.PressureTransducerPortalToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.PressureTransducerPortalToolStripMenuItem.Text = "Pressure Transducer Portal"
        '
        'PressureTransducerLiteratureToolStripMenuItem
        '
        Me.PressureTransducerLiteratureToolStripMenuItem.Name = "PressureTransducerLiteratureToolStripMenuItem"
        Me.PressureTransducerLiteratureToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.PressureTransducerLiteratureToolStripMenuItem.Text = "Pressure Transducer Literature"
        '
        'EmailCustomerSupportToolStripMenuItem
        '
        Me.EmailCustomerSupportToolStripMenuItem.Name = "EmailCustomerSupportToolStripMenuItem"
        Me.EmailCustomerSupportToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.EmailCustomerSupportToolStripMenuItem.Text = "e-mail Customer Support"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.ToolTipText = "Click for Help"
        '
        'cmbUnits
        '
        Me.cmbUnits.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbUnits.Enabled = False
        Me.cmbUnits.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUnits.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbUnits, "html/hs330.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbUnits, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbUnits.Location = New System.Drawing.Point(555, 270)
        Me.cmbUnits.MaxDropDownItems = 12
        Me.cmbUnits.Name = "cmbUnits"
        Me.HelpProvider1.SetShowHelp(Me.cmbUnits, True)
        Me.cmbUnits.Size = New System.Drawing.Size(166, 28)
        Me.cmbUnits.TabIndex = 11
        Me.cmbUnits.Text = "Pressure Units"
        Me.ToolTip1.SetToolTip(Me.cmbUnits, "Select Pressure Units to be used")
        '
        'btnRun
        '
        Me.btnRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRun.Enabled = False
        Me.btnRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.btnRun, "html\hs300.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.btnRun, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnRun.Location = New System.Drawing.Point(555, 400)
        Me.btnRun.Name = "btnRun"
        Me.HelpProvider1.SetShowHelp(Me.btnRun, True)
        Me.btnRun.Size = New System.Drawing.Size(166, 39)
        Me.btnRun.TabIndex = 12
        Me.btnRun.Text = "Run Continuous"
        Me.ToolTip1.SetToolTip(Me.btnRun, "Get continuous pressure output")
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.Enabled = False
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HelpProvider1.SetHelpKeyword(Me.btnStop, "html\hs310.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.btnStop, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnStop.Location = New System.Drawing.Point(555, 463)
        Me.btnStop.Name = "btnStop"
        Me.HelpProvider1.SetShowHelp(Me.btnStop, True)
        Me.btnStop.Size = New System.Drawing.Size(166, 39)
        Me.btnStop.TabIndex = 13
        Me.btnStop.Text = "Stop Continuous"
        Me.ToolTip1.SetToolTip(Me.btnStop, "Stop continuous output")
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'cmbCommands
        '
        Me.cmbCommands.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbCommands.Enabled = False
        Me.cmbCommands.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCommands.FormattingEnabled = True
        Me.HelpProvider1.SetHelpKeyword(Me.cmbCommands, "html\hs320.htm")
        Me.HelpProvider1.SetHelpNavigator(Me.cmbCommands, System.Windows.Forms.HelpNavigator.Topic)
        Me.cmbCommands.Location = New System.Drawing.Point(555, 170)
        Me.cmbCommands.Name = "cmbCommands"
        Me.HelpProvider1.SetShowHelp(Me.cmbCommands, True)
        Me.cmbCommands.Size = New System.Drawing.Size(166, 28)
        Me.cmbCommands.TabIndex = 14
        Me.cmbCommands.Text = "Command Select"
        Me.ToolTip1.SetToolTip(Me.cmbCommands, "Select a command to be sent")
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5500
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 500
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "Demo Software 3.chm"
        '
        'frmMain
        '
        Me.AcceptButton = Me.btnSend
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 514)
        Me.Controls.Add(Me.cmbCommands)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.cmbUnits)
        Me.Controls.Add(Me.cmbParity)
        Me.Controls.Add(Me.lblParity)
        Me.Controls.Add(Me.ReceivedData)
        Me.Controls.Add(Me.TransmitData)
        Me.Controls.Add(Me.lblBaud)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.btnDisconnect)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpButton = True
        Me.HelpProvider1.SetHelpKeyword(Me, "html\hs40.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(705, 552)
        Me.Name = "frmMain"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Text = "Terminal Software       Honeywell Aerospace   Plymouth"
        Me.TransmitData.ResumeLayout(False)
        Me.TransmitData.PerformLayout()
        Me.ReceivedData.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents btnDisconnect As System.Windows.Forms.Button
    Friend WithEvents cmbPort As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBaud As System.Windows.Forms.ComboBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents lblBaud As System.Windows.Forms.Label
    Friend WithEvents TransmitData As System.Windows.Forms.GroupBox
    Friend WithEvents txtTransmit As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents ReceivedData As System.Windows.Forms.GroupBox
    Friend WithEvents rtbReceived As System.Windows.Forms.RichTextBox
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SerialNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductionDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoftwareVersionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScanRateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate0_1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate0_2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate0_5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Rate10ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommunicationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FactoryDefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BaudToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BitsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoParityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopBitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreAValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadAValueToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreBValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadBValueToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnalogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MiscToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HoneywellOnTheWebToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SamplesSecondToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HighLevelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LowLevelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OffsetWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReadStatusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PowerUpModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckEEPROMToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StoreParametersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AerospacePlymouthHomePageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PressureTransducerPortalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRun As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Protected Friend WithEvents cmbUnits As System.Windows.Forms.ComboBox
    Protected Friend WithEvents cmbCommands As System.Windows.Forms.ComboBox
    Friend WithEvents ReadHighLevelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadLowLevelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadOffsetWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadWidthWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PressureTransducerLiteratureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailCustomerSupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreCValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadCValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoreDValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReadDValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
