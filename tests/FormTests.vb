''' <summary>
''' Drives frmMain through its window. Each test sets the shared cmd list before the form is built,
''' since Show is expected to take the subject and the two attachment paths from it. Each test also
''' writes or deletes submit.ini first, so the form starts from known settings.
''' </summary>
Public Class FormTests
    Friend Shared ReadOnly IniFile As String = AppPath() & "submit.ini"

    <Fact>
    Public Sub Start_FillsJobAndAttachmentsAndRestoresSender()
        ' SubmitTo=Pnix/ is expected to select RB3, and UseSSL=False to leave the SSL box cleared,
        ' on the first Show.
        File.WriteAllText(IniFile, "[App]" & vbCrLf & "UseSSL=False" & vbCrLf & "FromEmail=ann@buyer.example" & vbCrLf & "FromName=Ann Buyer" & vbCrLf & "SubmitTo=Pnix/" & vbCrLf)
        cmd = New ArrayList({"PO 7", "/orders/plan.pdf", "/orders/cut list.pdf"})
        Using form As New frmMain
            form.Show()
            Assert.Equal("PO 7", form.txtSubject.Text)
            Assert.Equal("/orders/plan.pdf", form.txtAttach1.Text)
            Assert.Equal("/orders/cut list.pdf", form.txtAttach2.Text)
            Assert.True(form.txtAttach1.ReadOnly And form.txtAttach2.ReadOnly)
            Assert.Equal("Ann Buyer", form.txtFromName.Text)
            Assert.Equal("ann@buyer.example", form.txtFromEmail.Text)
            Assert.True(form.RB3.Checked)
            Assert.False(form.ckSSL.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub UseSSL_IsSavedAndSwitchesTheAddressKeepingTypedFields()
        ' With no settings file, the form is expected to default to SSL on and the HTTPS address.
        File.Delete(IniFile)
        cmd = New ArrayList({"PO 7", "a", "b"})
        Using form As New frmMain
            form.Show()
            Assert.True(form.ckSSL.Checked)
            Assert.Equal("HTTPS://www.examplemetals.example/inbound/", form.lblUrl.Text)
            form.txtFromName.Text = "Ann Buyer"
            ' Each toggle should write UseSSL to the file at once and rebuild the address label
            ' without clearing fields already typed.
            form.ckSSL.Checked = False
            Assert.Equal("False", GetIniVal("App", "UseSSL", "", IniFile))
            Assert.Equal("HTTP://www.examplemetals.example/inbound/", form.lblUrl.Text)
            Assert.Equal("Ann Buyer", form.txtFromName.Text)
            form.ckSSL.Checked = True
            Assert.Equal("True", GetIniVal("App", "UseSSL", "", IniFile))
            Assert.Equal("HTTPS://www.examplemetals.example/inbound/", form.lblUrl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_ClosesTheWindow()
        cmd = New ArrayList({"PO 7", "a", "b"})
        Dim form As New frmMain
        form.Show()
        form.cmdExit.PerformClick()
        ' IsDisposed rather than Visible confirms the shown window was closed and released, not
        ' just hidden.
        Assert.True(form.IsDisposed)
    End Sub
End Class
