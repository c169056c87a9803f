<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents txtAttach2 As System.Windows.Forms.TextBox
    Public WithEvents fmOpt As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents lstStatus As System.Windows.Forms.ListBox
    Public WithEvents txtAttach1 As System.Windows.Forms.TextBox
    Public WithEvents txtMsg As System.Windows.Forms.TextBox
    Public WithEvents txtSubject As System.Windows.Forms.TextBox
    Public WithEvents txtFromEmail As System.Windows.Forms.TextBox
    Public WithEvents txtFromName As System.Windows.Forms.TextBox
    Public WithEvents cmdSend As System.Windows.Forms.Button
    Public WithEvents lblStatus As System.Windows.Forms.Label
    Public WithEvents lblAttach As System.Windows.Forms.Label
    Public WithEvents lblMsg As System.Windows.Forms.Label
    Public WithEvents lblSubject As System.Windows.Forms.Label
    Public WithEvents lblFrom As System.Windows.Forms.Label
    Public WithEvents lblFromName As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtFromEmail = New System.Windows.Forms.TextBox
        Me.txtAttach2 = New System.Windows.Forms.TextBox
        Me.fmOpt = New System.Windows.Forms.GroupBox
        Me.RB4 = New System.Windows.Forms.RadioButton
        Me.RB5 = New System.Windows.Forms.RadioButton
        Me.RB3 = New System.Windows.Forms.RadioButton
        Me.RB2 = New System.Windows.Forms.RadioButton
        Me.RB1 = New System.Windows.Forms.RadioButton
        Me.cmdExit = New System.Windows.Forms.Button
        Me.lstStatus = New System.Windows.Forms.ListBox
        Me.txtAttach1 = New System.Windows.Forms.TextBox
        Me.txtMsg = New System.Windows.Forms.TextBox
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.txtFromName = New System.Windows.Forms.TextBox
        Me.cmdSend = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblAttach = New System.Windows.Forms.Label
        Me.lblMsg = New System.Windows.Forms.Label
        Me.lblSubject = New System.Windows.Forms.Label
        Me.lblFrom = New System.Windows.Forms.Label
        Me.lblFromName = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblUrl = New System.Windows.Forms.Label
        Me.lblNet = New System.Windows.Forms.Label
        Me.ckSSL = New System.Windows.Forms.CheckBox
        Me.fmOpt.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtFromEmail
        '
        Me.txtFromEmail.AcceptsReturn = True
        Me.txtFromEmail.BackColor = System.Drawing.SystemColors.Window
        Me.txtFromEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFromEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFromEmail.Location = New System.Drawing.Point(87, 67)
        Me.txtFromEmail.MaxLength = 0
        Me.txtFromEmail.Name = "txtFromEmail"
        Me.txtFromEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFromEmail.Size = New System.Drawing.Size(312, 20)
        Me.txtFromEmail.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtFromEmail, "From")
        '
        'txtAttach2
        '
        Me.txtAttach2.AcceptsReturn = True
        Me.txtAttach2.BackColor = System.Drawing.SystemColors.Window
        Me.txtAttach2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAttach2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttach2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAttach2.Location = New System.Drawing.Point(87, 316)
        Me.txtAttach2.MaxLength = 0
        Me.txtAttach2.Name = "txtAttach2"
        Me.txtAttach2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAttach2.Size = New System.Drawing.Size(312, 20)
        Me.txtAttach2.TabIndex = 21
        '
        'fmOpt
        '
        Me.fmOpt.BackColor = System.Drawing.Color.White
        Me.fmOpt.Controls.Add(Me.RB4)
        Me.fmOpt.Controls.Add(Me.RB5)
        Me.fmOpt.Controls.Add(Me.RB3)
        Me.fmOpt.Controls.Add(Me.RB2)
        Me.fmOpt.Controls.Add(Me.RB1)
        Me.fmOpt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fmOpt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fmOpt.Location = New System.Drawing.Point(87, 93)
        Me.fmOpt.Name = "fmOpt"
        Me.fmOpt.Padding = New System.Windows.Forms.Padding(0)
        Me.fmOpt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fmOpt.Size = New System.Drawing.Size(371, 51)
        Me.fmOpt.TabIndex = 15
        Me.fmOpt.TabStop = False
        Me.fmOpt.Text = "Submit to"
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB4.Location = New System.Drawing.Point(265, 16)
        Me.RB4.Name = "RB4"
        Me.RB4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RB4.Size = New System.Drawing.Size(87, 18)
        Me.RB4.TabIndex = 27
        Me.RB4.TabStop = True
        Me.RB4.Text = "Development"
        Me.RB4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RB4.UseVisualStyleBackColor = True
        '
        'RB5
        '
        Me.RB5.AutoSize = True
        Me.RB5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB5.Location = New System.Drawing.Point(190, 16)
        Me.RB5.Name = "RB5"
        Me.RB5.Size = New System.Drawing.Size(69, 18)
        Me.RB5.TabIndex = 26
        Me.RB5.TabStop = True
        Me.RB5.Text = "Baltimore"
        Me.RB5.UseVisualStyleBackColor = True
        Me.RB5.Visible = False
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB3.Location = New System.Drawing.Point(121, 16)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(63, 18)
        Me.RB3.TabIndex = 25
        Me.RB3.TabStop = True
        Me.RB3.Text = "Phoenix"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB2.Location = New System.Drawing.Point(65, 16)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(45, 18)
        Me.RB2.TabIndex = 24
        Me.RB2.TabStop = True
        Me.RB2.Text = "Indy"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RB1.Location = New System.Drawing.Point(9, 16)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(42, 18)
        Me.RB1.TabIndex = 23
        Me.RB1.TabStop = True
        Me.RB1.Text = "Jax"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(405, 383)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(85, 21)
        Me.cmdExit.TabIndex = 14
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'lstStatus
        '
        Me.lstStatus.BackColor = System.Drawing.Color.White
        Me.lstStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStatus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstStatus.ItemHeight = 14
        Me.lstStatus.Location = New System.Drawing.Point(87, 356)
        Me.lstStatus.Name = "lstStatus"
        Me.lstStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStatus.Size = New System.Drawing.Size(312, 74)
        Me.lstStatus.TabIndex = 12
        '
        'txtAttach1
        '
        Me.txtAttach1.AcceptsReturn = True
        Me.txtAttach1.BackColor = System.Drawing.SystemColors.Window
        Me.txtAttach1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAttach1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttach1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAttach1.Location = New System.Drawing.Point(87, 293)
        Me.txtAttach1.MaxLength = 0
        Me.txtAttach1.Name = "txtAttach1"
        Me.txtAttach1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAttach1.Size = New System.Drawing.Size(312, 20)
        Me.txtAttach1.TabIndex = 4
        '
        'txtMsg
        '
        Me.txtMsg.AcceptsReturn = True
        Me.txtMsg.BackColor = System.Drawing.SystemColors.Window
        Me.txtMsg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMsg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.Location = New System.Drawing.Point(87, 210)
        Me.txtMsg.MaxLength = 0
        Me.txtMsg.Multiline = True
        Me.txtMsg.Name = "txtMsg"
        Me.txtMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMsg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMsg.Size = New System.Drawing.Size(312, 60)
        Me.txtMsg.TabIndex = 3
        '
        'txtSubject
        '
        Me.txtSubject.AcceptsReturn = True
        Me.txtSubject.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubject.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSubject.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubject.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSubject.Location = New System.Drawing.Point(87, 166)
        Me.txtSubject.MaxLength = 0
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSubject.Size = New System.Drawing.Size(312, 20)
        Me.txtSubject.TabIndex = 2
        '
        'txtFromName
        '
        Me.txtFromName.AcceptsReturn = True
        Me.txtFromName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFromName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFromName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFromName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFromName.Location = New System.Drawing.Point(87, 26)
        Me.txtFromName.MaxLength = 0
        Me.txtFromName.Name = "txtFromName"
        Me.txtFromName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFromName.Size = New System.Drawing.Size(312, 20)
        Me.txtFromName.TabIndex = 0
        '
        'cmdSend
        '
        Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSend.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSend.Location = New System.Drawing.Point(405, 356)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSend.Size = New System.Drawing.Size(85, 21)
        Me.cmdSend.TabIndex = 5
        Me.cmdSend.Text = "Send"
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(86, 339)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(42, 14)
        Me.lblStatus.TabIndex = 13
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAttach
        '
        Me.lblAttach.AutoSize = True
        Me.lblAttach.BackColor = System.Drawing.Color.Transparent
        Me.lblAttach.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAttach.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttach.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAttach.Location = New System.Drawing.Point(86, 276)
        Me.lblAttach.Name = "lblAttach"
        Me.lblAttach.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAttach.Size = New System.Drawing.Size(78, 14)
        Me.lblAttach.TabIndex = 10
        Me.lblAttach.Text = "Attachments"
        Me.lblAttach.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMsg
        '
        Me.lblMsg.AutoSize = True
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMsg.Location = New System.Drawing.Point(86, 193)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsg.Size = New System.Drawing.Size(127, 14)
        Me.lblMsg.TabIndex = 9
        Me.lblMsg.Text = "Additional Comments"
        Me.lblMsg.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSubject
        '
        Me.lblSubject.AutoSize = True
        Me.lblSubject.BackColor = System.Drawing.Color.Transparent
        Me.lblSubject.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSubject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubject.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubject.Location = New System.Drawing.Point(86, 149)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSubject.Size = New System.Drawing.Size(126, 14)
        Me.lblSubject.TabIndex = 8
        Me.lblSubject.Text = "Job Name/PO Number"
        Me.lblSubject.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblFrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFrom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFrom.Location = New System.Drawing.Point(86, 50)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFrom.Size = New System.Drawing.Size(64, 14)
        Me.lblFrom.TabIndex = 7
        Me.lblFrom.Text = "Your Email"
        Me.lblFrom.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFromName
        '
        Me.lblFromName.AutoSize = True
        Me.lblFromName.BackColor = System.Drawing.Color.Transparent
        Me.lblFromName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFromName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFromName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFromName.Location = New System.Drawing.Point(84, 9)
        Me.lblFromName.Name = "lblFromName"
        Me.lblFromName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFromName.Size = New System.Drawing.Size(66, 14)
        Me.lblFromName.TabIndex = 6
        Me.lblFromName.Text = "Your Name"
        Me.lblFromName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(-1, -4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(67, 577)
        Me.Panel1.TabIndex = 24
        '
        'lblUrl
        '
        Me.lblUrl.Location = New System.Drawing.Point(88, 434)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(310, 14)
        Me.lblUrl.TabIndex = 25
        Me.lblUrl.Text = "Label1"
        '
        'lblNet
        '
        Me.lblNet.AutoSize = True
        Me.lblNet.Location = New System.Drawing.Point(401, 433)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(39, 14)
        Me.lblNet.TabIndex = 26
        Me.lblNet.Text = "Label2"
        '
        'ckSSL
        '
        Me.ckSSL.AutoSize = True
        Me.ckSSL.Location = New System.Drawing.Point(408, 411)
        Me.ckSSL.Name = "ckSSL"
        Me.ckSSL.Size = New System.Drawing.Size(68, 18)
        Me.ckSSL.TabIndex = 27
        Me.ckSSL.Text = "Use SSL"
        Me.ckSSL.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(526, 571)
        Me.Controls.Add(Me.ckSSL)
        Me.Controls.Add(Me.lblNet)
        Me.Controls.Add(Me.lblUrl)
        Me.Controls.Add(Me.txtAttach2)
        Me.Controls.Add(Me.fmOpt)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lstStatus)
        Me.Controls.Add(Me.txtAttach1)
        Me.Controls.Add(Me.txtMsg)
        Me.Controls.Add(Me.txtSubject)
        Me.Controls.Add(Me.txtFromEmail)
        Me.Controls.Add(Me.txtFromName)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblAttach)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblSubject)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.lblFromName)
        Me.Controls.Add(Me.Panel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(117, 114)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ExampleMetals Order Submit  "
        Me.fmOpt.ResumeLayout(False)
        Me.fmOpt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents lblNet As System.Windows.Forms.Label
    Friend WithEvents ckSSL As System.Windows.Forms.CheckBox
End Class
