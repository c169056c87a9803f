' Runs a form that uploads an order made of two attachment files and a generated header file to a
' web folder, chosen by a radio button, under a fixed base address. On load it fills the sender
' fields, SSL choice and destination folder from submit.ini, and the subject and attachment paths
' from cmd(0) to cmd(2). On send it checks the inputs, saves the sender back to the ini file, and
' writes a key=value header under a random 17-character name. It then passes each file to
' UploadFile, appending each result to the status list, and deletes the local header. Option
' Compare Text makes the = and InStr string comparisons here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On
Friend Class frmMain
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

    ' UploadFile blocks this thread in Mono's HttpWebRequest, whose tasks can wait to resume on a
    ' Windows Forms context of this thread and hang; the form's controls install none.
    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub

    Public Const User As String = "OrderFTP"
    Public Const pass As String = "<password>"
    Public Const url As String = "www.examplemetals.example/inbound/"
    Private mFile As String
    Private Result As Integer
    Private myIni As String

    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        myIni = AppPath() + "submit.ini"
        fillDefaults()

    End Sub
    Function http() As String
        If ckSSL.Checked Then Return "HTTPS://"
        Return "HTTP://"
    End Function

    Private Sub fillDefaults()
        ' If the ini value below changes ckSSL, its CheckedChanged handler redraws the label.
        lblUrl.Text = http() & url
        lblNet.Text = "WebDAV .net2"
        '--- from sender
        ckSSL.Checked = GetIniVal("App", "UseSSL", "True", myIni)
        txtFromEmail.Text = GetIniVal("App", "FromEmail", "", myIni)
        txtFromName.Text = GetIniVal("App", "FromName", "", myIni)
        '--- submit template
        Dim s As String = GetIniVal("App", "SubmitTo", "", myIni)
        ' Because of Option Compare Text, a saved value of "jax/" still checks RB1; a value
        ' matching none of the five leaves every button unchecked, so cmdSend_Click refuses to
        ' send until one is picked.
        RB1.Checked = (s = "Jax/")
        RB2.Checked = (s = "Indy/")
        RB3.Checked = (s = "Pnix/")
        RB4.Checked = (s = "Dev/")
        RB5.Checked = (s = "Balt/")
        '--- job and attachments preset with default
        txtSubject.Text = cmd(0)
        txtAttach1.Text = cmd(1)
        txtAttach2.Text = cmd(2)
        txtAttach1.ReadOnly = True
        txtAttach2.ReadOnly = True

    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A new Random is seeded from the clock on each call. Each of the 17 passes picks one of the
    ''' 36 characters, since Next(0, 36) returns 0 to 35. The name has no extension, and ".txt" is
    ''' added only to the uploaded copy.
    ''' </summary>
    Private Function GenerateFileName() As String
        Dim chars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim random As New Random()
        Dim uid As String = ""
        Dim intSize As Integer = 17

        For i As Integer = 1 To intSize
            Dim randomInt As Integer = random.Next(0, chars.Length)
            uid = uid + chars.Substring(randomInt, 1)
        Next

        Return uid

    End Function

    ''' <summary>
    ''' Selecting the new last item scrolls it into view, and resetting to -1 then clears the
    ''' highlight.
    ''' </summary>
    Private Sub aStatus(ByRef addStatus As String)
        lstStatus.Items.Add(addStatus)
        lstStatus.SelectedIndex = lstStatus.Items.Count - 1
        lstStatus.SelectedIndex = -1

    End Sub
    ''' <summary>
    ''' Option Strict Off lets += join the object onto the last line's text, so "   attachment 1..."
    ''' followed by an UploadFile result becomes one status line.
    ''' </summary>
    Private Sub uStatus(ByRef updateStatus As Object)
        lstStatus.Items.Item(lstStatus.Items.Count - 1) += updateStatus
    End Sub
    ''' <summary>
    ''' If several buttons were checked, the last test wins. With none checked the result is "". The
    ''' strings match those read in fillDefaults, so the choice round-trips through the ini file.
    ''' </summary>
    Private Function SubmitFolder() As String

        Dim Submit As String = ""
        If RB1.Checked Then Submit = "Jax/"
        If RB2.Checked Then Submit = "Indy/"
        If RB3.Checked Then Submit = "Pnix/"
        If RB4.Checked Then Submit = "Dev/"
        If RB5.Checked Then Submit = "Balt/"
        Return Submit
    End Function
    Private Function sendToEmpty() As Boolean
        Return (Not RB1.Checked And Not RB2.Checked And Not RB3.Checked And Not RB5.Checked And Not RB4.Checked)
    End Function


    Private Sub saveSender()
        SetIniVal("App", "FromEmail", txtFromEmail.Text, myIni)
        SetIniVal("App", "FromName", txtFromName.Text, myIni)
        SetIniVal("App", "SubmitTo", SubmitFolder(), myIni)
    End Sub
    Private Function myFileName(ByRef myAttachment As String) As String
        Return System.IO.Path.GetFileName(myAttachment)
    End Function
    Private Sub buildHeader()
        ' FileMode.Create overwrites any file of the same name. mFile must already have been set
        ' by GenerateFileName, or the path is just AppPath().
        Using fs As New System.IO.FileStream(AppPath() + mFile, IO.FileMode.Create, IO.FileAccess.Write)
            Using Sw As New System.IO.StreamWriter(fs)
                Sw.WriteLine("[Order]")
                Sw.WriteLine("FromEmail=" & txtFromEmail.Text)
                Sw.WriteLine("FromName=" & txtFromName.Text)
                Sw.WriteLine("SubmitTo=" & SubmitFolder())
                Sw.WriteLine("Subject=" & txtSubject.Text)
                Sw.WriteLine("SubmitID=" & mFile)
                ' Only the bare file names are recorded. The uploaded copies carry the mFile & "_"
                ' prefix, so the SubmitID line links them.
                Sw.WriteLine("Attachment1=" & myFileName(cmd(1)))
                Sw.WriteLine("Attachment2=" & myFileName(cmd(2)))
                Sw.WriteLine("Message=" & txtMsg.Text)
            End Using
        End Using
        uStatus("  done")
    End Sub

    Private Function CountChars(ByVal value As String) As Integer
        Return value.Split(New Char() {"@"c}).Length - 1
    End Function

    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        Dim myUrl As String = http() + url & SubmitFolder()
        Try
            '-- must have a sender name
            If txtFromName.Text = "" Then Throw New Exception("Enter Sender Name")
            '-- ensure email is valid
            If txtFromEmail.Text = "" Then Throw New Exception("Enter Sender Email Address")
            If InStr(txtFromEmail.Text, ".", CompareMethod.Text) = 0 Then Throw New Exception("Invalid Email Address - No period")
            If InStr(txtFromEmail.Text, "@", CompareMethod.Text) = 0 Then Throw New Exception("Invalid Email Address - No @ sign")
            If InStr(txtFromEmail.Text, " ", CompareMethod.Text) > 0 Then Throw New Exception("Invalid Email Address - Embedded Space")
            If CountChars(txtFromEmail.Text) > 1 Then Throw New Exception("Email Can Have Only One From Address")
            '-- must have submit template
            If sendToEmpty() Then Throw New Exception("Select a Submit To Destination")
            '-- job name
            If txtSubject.Text = "" Then Throw New Exception("Enter Job Name/PO Number")
            '-- existing files
            If Not fileExists(cmd(1)) Then Throw New Exception("File not found: Attachment1")
            If Not fileExists(cmd(2)) Then Throw New Exception("File not found: Attachment2")
            '--- save sender email
            saveSender()
            ' On success the button stays disabled, so a form can send only once. It is enabled
            ' again only in the Catch.
            cmdSend.Enabled = False
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
            mFile = GenerateFileName()
            aStatus("Connecting...")
            aStatus("Create order header...")
            buildHeader()
            aStatus("")
            aStatus("sending...")
            '-- attach 1
            aStatus("   attachment 1...")
            ' All three uploads share the random mFile prefix, e.g. "ABC…_drawing.pdf" for an
            ' attachment and "ABC….txt" for the header.
            uStatus(UploadFile(myUrl, cmd(1), mFile & "_" & myFileName(cmd(1))))
            aStatus("   attachment 2...")
            '-- attach 2
            uStatus(UploadFile(myUrl, cmd(2), mFile & "_" & myFileName(cmd(2))))
            '--- upload order txt file
            aStatus("   Order Info...")
            uStatus(UploadFile(myUrl, AppPath() + mFile, mFile & ".txt"))
            aStatus("")
            aStatus("Closing Connection...")
            ' The local header is deleted only after all three uploads have returned without
            ' throwing.
            Kill(AppPath() + mFile)
            aStatus("Complete")
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        Catch ex As Exception
            cmdSend.Enabled = True
            System.Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
            MessageBox.Show(ex.Message, "CmdSend", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        Dim linGrBrush As System.Drawing.Drawing2D.LinearGradientBrush
        linGrBrush = New System.Drawing.Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(Panel1.Width, 0), Color.Silver, Color.White)
        Dim blendFactors() As Single = New Single() {0, 0, 1.0F}
        ' With factor 0 up to position 0.3, the first 30% of the width stays silver and the rest
        ' fades to white. On a 200-pixel panel, silver fills up to x = 60.
        Dim blendPositions() As Single = New Single() {0, 0.3, 1.0F}
        Dim blend As New System.Drawing.Drawing2D.Blend()
        blend.Factors = blendFactors
        blend.Positions = blendPositions
        linGrBrush.Blend = blend
        e.Graphics.FillRectangle(linGrBrush, 0, 0, Panel1.Width, Panel1.Height)
        linGrBrush.Dispose()
    End Sub

    Private Sub ckSSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckSSL.CheckedChanged
        ' This also fires when fillDefaults loads a changed value, writing that same value back.
        ' Option Strict Off converts the Boolean to text for SetIniVal.
        SetIniVal("App", "UseSSL", ckSSL.Checked, myIni)
        lblUrl.Text = http() & url
    End Sub
End Class
