''' <summary>
''' Clicks the Send button and checks the files stored in the server's inbound folder, the form's
''' status list and the saved settings. The constructor deletes submit.ini and rewrites both
''' temporary attachments, so every test starts from the same data. Send fills the form and clicks
''' while a timer closes each message box that opens, and it returns their texts. A new summary is
''' found by comparing the folder's .txt files before and after the click, because the order ID in
''' its name is generated.
''' </summary>
Public Class SendTests
    ' The stand-in stores what is PUT to /inbound/Jax/ here (stubs/inbound).
    Private ReadOnly Inbound As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/inbound/run/www/inbound/Jax"))
    ''' <summary>
    ''' DevFolder sits beside Jax under inbound, and the refusal test removes it so that the server
    ''' fails.
    ''' </summary>
    Private ReadOnly DevFolder As String = Path.Combine(Inbound, "../Dev")
    Private ReadOnly Attachment1 As String = Path.Combine(Path.GetTempPath(), "plan.bin")
    Private ReadOnly Attachment2 As String = Path.Combine(Path.GetTempPath(), "cut list.bin")

    Public Sub New()
        ' Without the file, the form starts with SSL on and an empty FromName, which the
        ' failed-check test reads back.
        File.Delete(FormTests.IniFile)
        ' 2500 bytes go up as 1024, 1024 and 452.
        File.WriteAllBytes(Attachment1, Enumerable.Range(0, 2500).Select(Function(i) CByte(i Mod 251)).ToArray())
        File.WriteAllText(Attachment2, "second")
    End Sub

    ' Clicks Send on a filled-in form for the destination, closing every message box that opens;
    ' returns the boxes' captions and texts.
    Private Function Send(form As frmMain, destination As RadioButton, fromEmail As String, useSsl As Boolean) As List(Of String)
        form.Show()
        form.ckSSL.Checked = useSsl
        form.txtFromName.Text = "Ann Buyer"
        form.txtFromEmail.Text = fromEmail
        destination.Checked = True
        Dim boxes As New List(Of String)
        ' The boxes are modal and would hold PerformClick. This Windows Forms timer still ticks
        ' inside their message loop, so it can close them and let the click return.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot form).ToList()
                    ' The text is read by reflection from the box's non-public msgbox_text field.
                    ' An empty caption leaves the entry starting with ": ".
                    boxes.Add(box.Text & ": " & CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
            End Sub
        timer.Start()
        form.cmdSend.PerformClick()
        ' Disposing stops the ticks once the click returns, so each Send call runs its own timer.
        timer.Dispose()
        Return boxes
    End Function

    Private Function NewSummary(before As String()) As String
        ' Single throws unless exactly one new summary appeared, so a click that stored none or
        ' two fails here.
        Return Directory.GetFiles(Inbound, "*.txt").Except(before).Single()
    End Function

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Send_UploadsAttachmentsAndSummary(useSsl As Boolean)
        Dim before = Directory.GetFiles(Inbound, "*.txt")
        cmd = New ArrayList({"PO 7", Attachment1, Attachment2})
        Using form As New frmMain
            form.txtMsg.Text = "rush"
            Assert.Empty(Send(form, form.RB1, "ann@buyer.example", useSsl))
            Dim id = Path.GetFileNameWithoutExtension(NewSummary(before))
            ' The ID is 17 upper-case letters or digits. It prefixes each stored attachment and
            ' names the summary.
            Assert.Matches("^[A-Z0-9]{17}$", id)
            Assert.Equal(File.ReadAllBytes(Attachment1), File.ReadAllBytes(Path.Combine(Inbound, id & "_plan.bin")))
            Assert.Equal("second", File.ReadAllText(Path.Combine(Inbound, id & "_cut list.bin")))
            Assert.Equal({"[Order]", "FromEmail=ann@buyer.example", "FromName=Ann Buyer", "SubmitTo=Jax/", "Subject=PO 7", "SubmitID=" & id,
                          "Attachment1=plan.bin", "Attachment2=cut list.bin", "Message=rush"}, File.ReadAllLines(Path.Combine(Inbound, id & ".txt")))
            ' The blank entries split the status list into header, upload and closing phases.
            Assert.Equal({"Connecting...", "Create order header...  done", "", "sending...", "   attachment 1...  done", "   attachment 2...  done",
                          "   Order Info...  done", "", "Closing Connection...", "Complete"}, form.lstStatus.Items.Cast(Of String))
            ' No file named after the ID may be left beside the executable once Send has finished.
            Assert.False(File.Exists(AppPath() & id))
            Assert.Equal("Ann Buyer", GetIniVal("App", "FromName", "", FormTests.IniFile))
            Assert.Equal("ann@buyer.example", GetIniVal("App", "FromEmail", "", FormTests.IniFile))
            Assert.Equal("Jax/", GetIniVal("App", "SubmitTo", "", FormTests.IniFile))
        End Using
    End Sub

    <Fact>
    Public Sub Send_StopsAtTheFirstFailedCheck()
        Dim before = Directory.GetFiles(Inbound)
        cmd = New ArrayList({"PO 7", Attachment1, "/no/such/file"})
        Using form As New frmMain
            ' The first failed check ends the click. The doubled @ is reported before the missing
            ' second attachment is looked at, and the second call shows that the file check runs
            ' once the address passes.
            Assert.Equal({"CmdSend: Email Can Have Only One From Address"}, Send(form, form.RB1, "ann@buyer.example@other.example", False))
            Assert.Equal({"CmdSend: File not found: Attachment2"}, Send(form, form.RB1, "ann@buyer.example", False))
            Assert.Empty(form.lstStatus.Items)
        End Using
        ' Because both checks run before any upload or save, the server folder and the settings
        ' file stay unchanged.
        Assert.Equal(before, Directory.GetFiles(Inbound))
        Assert.Equal("", GetIniVal("App", "FromName", "", FormTests.IniFile))
    End Sub

    <Fact>
    Public Sub Send_CountsAnOverwriteAsDone()
        ' Both attachments go up as <ID>_plan.bin, so the second overwrites the first (204). Mono's
        ' client now and then aborts its own write when a 204 comes back fast, which ends Send in
        ' a CmdSend box before the reply is read; only a reply counted as failed is looked for.
        cmd = New ArrayList({"PO 7", Attachment1, Attachment1})
        Using form As New frmMain
            Dim boxes = Send(form, form.RB1, "ann@buyer.example", False)
            Assert.DoesNotContain("Upload failed: The file did not upload successfully.", boxes)
            ' Index 5 is the attachment 2 line. Removing "  done" lets the check pass whether or
            ' not the reply was read.
            Assert.Equal("   attachment 2...", CStr(form.lstStatus.Items(5)).Replace("  done", ""))
        End Using
    End Sub

    <Fact>
    Public Sub Send_CanBeRetriedAfterAStepThrows()
        ' While another program holds attachment 2 open, UploadFile can't open it and throws.
        cmd = New ArrayList({"PO 7", Attachment1, Attachment2})
        Using form As New frmMain
            Using held As New FileStream(Attachment2, FileMode.Open, FileAccess.Read, FileShare.None)
                Assert.Equal({"CmdSend: Sharing violation on path " & Attachment2}, Send(form, form.RB1, "ann@buyer.example", False))
            End Using
            ' The file is released before this retry, which must run to Complete, so the failed
            ' click left nothing that blocks another.
            Assert.Empty(Send(form, form.RB1, "ann@buyer.example", False))
            Assert.Equal("Complete", form.lstStatus.Items(form.lstStatus.Items.Count - 1))
        End Using
    End Sub

    <Fact>
    Public Sub Send_MarksAnUploadTheServerRefusesAsFailed()
        ' Without its folder, the server can't store the files and answers 500.
        Directory.Delete(DevFolder)
        cmd = New ArrayList({"PO 7", Attachment1, Attachment2})
        Try
            Using form As New frmMain
                ' RB4 is the destination whose folder was just removed.
                Dim boxes = Send(form, form.RB4, "ann@buyer.example", False)
                ' One box per upload shows that each failure is reported and that the next step
                ' still runs.
                Assert.Equal(3, boxes.Count)
                Assert.All(boxes, Sub(box) Assert.Matches("^: An error occurred while attempting to Upload the file\.[\s\S]*\(500\)", box))
                Assert.Equal({"   attachment 1...Failed", "   attachment 2...Failed", "   Order Info...Failed"}, form.lstStatus.Items.Cast(Of String).Skip(4).Take(3))
            End Using
        Finally
            ' Recreating the folder in Finally restores it for later runs even when an assertion
            ' fails.
            Directory.CreateDirectory(DevFolder)
        End Try
    End Sub
End Class
