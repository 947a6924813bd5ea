' Manual send, received data, Command Select, Pressure Units, Run / Stop Continuous.
Public Class TransmitTests

    <Fact>
    Public Sub SendAddsACrOnlyWhenTheTextHasNone()
        ' Text without a CR gets one added, so the device, which acts only on CR, answers it.
        Using s As New Session()
            s.Form.txtTransmit.Text = "*01S="
            s.Form.btnSend.PerformClick()
            s.Sends("#01S=00012345", "*01S=")
            ' This text already holds a CR, so none is added. The trailing "*01V=" is then never
            ' ended, and the device never answers it, which the 1.5 s pump confirms.
            s.Form.txtTransmit.Text = "*01P=" & vbCr & "*01V="
            s.Form.btnSend.PerformClick()
            s.Sends("#01P=", "*01V=")
            s.Pump(1.5)
            Assert.DoesNotContain("#01V=", s.Form.rtbReceived.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RepliesAreShownInBlackOnALineOfTheirOwnOnceTheirCrArrives()
        Using s As New Session()
            ' A pending partial reply is preset, so the line shown is the pending text followed by
            ' the new reply; strResponse is expected to be empty once the CR arrives.
            s.Form.strResponse = "#01P1"
            s.Form.cmbCommands.SelectedIndex = 1
            s.Sends("#01P1#01P1=", "*01P1")
            Dim lines As String() = s.Form.rtbReceived.Lines
            Dim reply As String = lines(Array.LastIndexOf(lines, "*01P1") + 1)
            Assert.StartsWith("#01P1#01P1=", reply)
            Assert.True(s.Shown(reply, Color.Black))
            Assert.Equal("", s.Form.strResponse)
        End Using
    End Sub

    <Fact>
    Public Sub CommandSelectSendsEachInquiryAndNothingForTheSeparators()
        ' Entries are the bodies sent for each Command Select index on a PPT2; an empty entry
        ' means that item sends nothing. Index 0 is never selected, and index 4, Set ID, asks for
        ' input and is tested below.
        Dim inquiries As String() = {"", "P1", "T1", "", "", "T=", "DU", "U=", "", "V=", "S=", "P=", "M=", "", "A=", "B=", "C=", "D=", "", "CK", "RS", "IN"}
        Using s As New Session()
            For i As Integer = 1 To inquiries.Length - 1
                Dim index As Integer = i
                If index = 4 Then Continue For
                If inquiries(index) = "" Then
                    s.SendsNothing(Sub() s.Form.cmbCommands.SelectedIndex = index)
                Else
                    s.Form.cmbCommands.SelectedIndex = index
                    s.Sends("#01", "*01" & inquiries(index))
                End If
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SetIdPadsOneDigitAndLaterMessagesGoToTheNewId()
        Using s As New Session()
            s.Answers.Enqueue("7")
            ' "7" is sent padded as "07". It goes to the old ID after WE, and the device replies
            ' from its new ID.
            s.Form.cmbCommands.SelectedIndex = 4
            s.Sends("#07ID=07", "*01WE", "*01ID=07")
            s.Form.cmbCommands.SelectedIndex = 1
            s.Sends("#07P1=", "*07P1")
        End Using
    End Sub

    <Fact>
    Public Sub SetIdRefusesValuesOutside0To89()
        Using s As New Session()
            ' "90" is just past the top of the range. After each refusal the index goes back to 0,
            ' so the next selection of 4 is a change and asks again.
            For Each value As String In {"90", "-1", "x", ""}
                s.Answers.Enqueue(value)
                s.Answers.Enqueue("OK")
                s.SendsNothing(Sub() s.Form.cmbCommands.SelectedIndex = 4)
                Assert.Equal("Invalid Input", s.Boxes.Last())
                s.Form.cmbCommands.SelectedIndex = 0
            Next
            Assert.Equal("01", s.Form.strID)
        End Using
    End Sub

    <Fact>
    Public Sub ResetReturnsToTheIdOfTheLastSaveAll()
        Using s As New Session()
            s.Answers.Enqueue("7")
            s.Form.cmbCommands.SelectedIndex = 4
            ' The device's reset restores the values it held when last saved, here at start with
            ' ID 01. It therefore replies from 01, and the window returns to "*01".
            s.Form.cmbCommands.SelectedIndex = 22
            s.Sends("#01IN=R", "*07IN=R")
            Assert.Equal("*01", s.Form.txtTransmit.Text)
            s.Answers.Enqueue("7")
            s.Form.cmbCommands.SelectedIndex = 4
            ' Store Parameters sends SP=ALL, which makes ID 07 the saved ID; the next reset then
            ' returns to 07 instead of 01.
            s.Form.StoreParametersToolStripMenuItem.PerformClick()
            s.Sends("#07SP=ALL", "*07WE", "*07SP=ALL")
            s.Answers.Enqueue("8")
            s.Form.cmbCommands.SelectedIndex = 0
            s.Form.cmbCommands.SelectedIndex = 4
            s.Form.cmbCommands.SelectedIndex = 22
            s.Sends("#07IN=R", "*08IN=R")
            Assert.Equal("*07", s.Form.txtTransmit.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PressureUnitsSendsDu()
        Using s As New Session()
            s.Form.cmbUnits.SelectedItem = "KPA"
            s.Sends("#01DU=KPA", "*01WE", "*01DU=KPA")
        End Using
    End Sub

    <Fact>
    Public Sub RunStreamsReadingsWithTheControlsLockedUntilStop()
        Using s As New Session()
            s.Form.btnRun.PerformClick()
            ' An empty reply makes Sends check only that P2 was sent, without waiting.
            s.Sends("", "*01P2")
            Assert.False(s.Form.cmbPort.Enabled OrElse s.Form.cmbCommands.Enabled OrElse s.Form.MenuStrip1.Enabled OrElse s.Form.btnDisconnect.Enabled)
            ' More than three pieces means at least three streamed readings, so streaming
            ' continued past the first.
            s.WaitFor(Function() s.Form.rtbReceived.Text.Split({"#01P2="}, StringSplitOptions.None).Length > 3)
            s.Form.btnStop.PerformClick()
            ' The device stops its timer on IN and replies with an empty value.
            s.Sends("#01IN=", "*01IN")
            Assert.True(s.Form.cmbPort.Enabled AndAlso s.Form.cmbCommands.Enabled AndAlso s.Form.MenuStrip1.Enabled AndAlso s.Form.btnRun.Enabled)
            Dim stopped As String = s.Form.rtbReceived.Text
            ' The device's default rate, I=R1, streams one reading a second. A still-running
            ' stream would therefore add text during this 1.5 s pump.
            s.Pump(1.5)
            Assert.Equal(stopped, s.Form.rtbReceived.Text)
        End Using
    End Sub

End Class
