Partial Friend Class RestoreForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.btnExecuteRestore = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.Name = "ListView1"
        Me.ColumnHeader1.Width = 200
        Me.GroupBox1.Controls.Add(Me.ListView1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(440, 110)
        Me.GroupBox1.Name = "GroupBox1"
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView2.View = System.Windows.Forms.View.Details
        Me.ListView2.Name = "ListView2"
        Me.ColumnHeader2.Width = 200
        Me.ColumnHeader3.Width = 200
        Me.GroupBox2.Controls.Add(Me.ListView2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 124)
        Me.GroupBox2.Size = New System.Drawing.Size(440, 110)
        Me.GroupBox2.Name = "GroupBox2"
        Me.btnAdd.Location = New System.Drawing.Point(248, 240)
        Me.btnAdd.Size = New System.Drawing.Size(96, 24)
        Me.btnAdd.Name = "btnAdd"
        Me.btnExecuteRestore.Location = New System.Drawing.Point(352, 240)
        Me.btnExecuteRestore.Size = New System.Drawing.Size(96, 24)
        Me.btnExecuteRestore.Name = "btnExecuteRestore"
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnExecuteRestore)
        Me.Name = "RestoreForm"
        Me.Size = New System.Drawing.Size(456, 272)
        Me.GroupBox1.ResumeLayout(True)
        Me.GroupBox2.ResumeLayout(True)
        Me.ResumeLayout(False)
    End Sub

End Class

Partial Friend Class BackupInfoForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBackupDateTime = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.Name = "Label1"
        Me.lblBackupDateTime.Location = New System.Drawing.Point(216, 8)
        Me.lblBackupDateTime.Size = New System.Drawing.Size(200, 16)
        Me.lblBackupDateTime.Name = "lblBackupDateTime"
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.View = System.Windows.Forms.View.Details
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(8, 32)
        Me.ListView1.Size = New System.Drawing.Size(456, 180)
        Me.ListView1.Name = "ListView1"
        Me.btnChange.Location = New System.Drawing.Point(8, 220)
        Me.btnChange.Size = New System.Drawing.Size(88, 24)
        Me.btnChange.Name = "btnChange"
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(280, 220)
        Me.btnOK.Size = New System.Drawing.Size(88, 24)
        Me.btnOK.Name = "btnOK"
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(376, 220)
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.Name = "btnCancel"
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(472, 252)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblBackupDateTime)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackupInfoForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

End Class

Partial Friend Class OptionPanel2

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        Dim index As Integer
        For Each radio As System.Windows.Forms.RadioButton In New System.Windows.Forms.RadioButton() {Me.RadioButton1, Me.RadioButton2, Me.RadioButton3, Me.RadioButton4, Me.RadioButton5}
            index += 1
            radio.Location = New System.Drawing.Point(24, 16 + (index - 1) * 32)
            radio.Size = New System.Drawing.Size(400, 24)
            radio.Name = "RadioButton" & index
            Me.Controls.Add(radio)
        Next
        Me.Name = "OptionPanel2"
        Me.Size = New System.Drawing.Size(456, 200)
        Me.ResumeLayout(False)
    End Sub

End Class

Partial Friend Class WizardForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picTitle = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1: title image, title and description
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.picTitle)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.txtDescription)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Size = New System.Drawing.Size(496, 64)
        Me.Panel1.Name = "Panel1"
        Me.picTitle.Location = New System.Drawing.Point(448, 12)
        Me.picTitle.Size = New System.Drawing.Size(40, 40)
        Me.picTitle.Name = "picTitle"
        Me.lblTitle.Font = New System.Drawing.Font(System.Drawing.SystemFonts.DefaultFont, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(12, 8)
        Me.lblTitle.Size = New System.Drawing.Size(420, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescription.Location = New System.Drawing.Point(24, 30)
        Me.txtDescription.Multiline = True
        Me.txtDescription.ReadOnly = True
        Me.txtDescription.TabStop = False
        Me.txtDescription.Size = New System.Drawing.Size(408, 30)
        Me.txtDescription.Name = "txtDescription"
        '
        'GroupBox1: the line under the header
        '
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Size = New System.Drawing.Size(496, 2)
        Me.GroupBox1.Name = "GroupBox1"
        '
        'Panel2: hosts the page of the current step
        '
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        '
        'Panel3: Back, Next and Cancel
        '
        Me.Panel3.Controls.Add(Me.btnBack)
        Me.Panel3.Controls.Add(Me.btnNext)
        Me.Panel3.Controls.Add(Me.btnCancel)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Size = New System.Drawing.Size(496, 44)
        Me.Panel3.Name = "Panel3"
        Me.btnBack.Location = New System.Drawing.Point(216, 10)
        Me.btnBack.Size = New System.Drawing.Size(84, 24)
        Me.btnBack.Name = "btnBack"
        Me.btnNext.Location = New System.Drawing.Point(304, 10)
        Me.btnNext.Size = New System.Drawing.Size(84, 24)
        Me.btnNext.Name = "btnNext"
        Me.btnCancel.Location = New System.Drawing.Point(400, 10)
        Me.btnCancel.Size = New System.Drawing.Size(84, 24)
        Me.btnCancel.Name = "btnCancel"
        '
        'WizardForm
        '
        Me.ClientSize = New System.Drawing.Size(496, 360)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "WizardForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

End Class

Partial Friend Class MessageDialogForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._iconPictureBox = New System.Windows.Forms.PictureBox()
        Me._messageTextBox = New System.Windows.Forms.TextBox()
        Me.btnSelect1 = New System.Windows.Forms.Button()
        Me.btnSelect2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me._iconPictureBox.Location = New System.Drawing.Point(12, 12)
        Me._iconPictureBox.Size = New System.Drawing.Size(32, 32)
        Me._iconPictureBox.Name = "_iconPictureBox"
        Me._messageTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me._messageTextBox.Location = New System.Drawing.Point(56, 12)
        Me._messageTextBox.Multiline = True
        Me._messageTextBox.ReadOnly = True
        Me._messageTextBox.TabStop = False
        Me._messageTextBox.Size = New System.Drawing.Size(300, 64)
        Me._messageTextBox.Name = "_messageTextBox"
        Me.btnSelect1.Location = New System.Drawing.Point(176, 88)
        Me.btnSelect1.Size = New System.Drawing.Size(84, 24)
        Me.btnSelect1.Visible = False
        Me.btnSelect1.Name = "btnSelect1"
        Me.btnSelect2.Location = New System.Drawing.Point(272, 88)
        Me.btnSelect2.Size = New System.Drawing.Size(84, 24)
        Me.btnSelect2.Visible = False
        Me.btnSelect2.Name = "btnSelect2"
        Me.ClientSize = New System.Drawing.Size(368, 124)
        Me.Controls.Add(Me._iconPictureBox)
        Me.Controls.Add(Me._messageTextBox)
        Me.Controls.Add(Me.btnSelect1)
        Me.Controls.Add(Me.btnSelect2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MessageDialogForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class

Partial Friend Class BaseUserControl

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    End Sub

End Class

Partial Friend Class ProgressForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me._statusLabel = New System.Windows.Forms.Label()
        Me._progressBar = New System.Windows.Forms.ProgressBar()
        Me._detailProgressBar = New System.Windows.Forms.ProgressBar()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lblDescription.Location = New System.Drawing.Point(12, 12)
        Me.lblDescription.Size = New System.Drawing.Size(360, 16)
        Me.lblDescription.Name = "lblDescription"
        Me._statusLabel.Location = New System.Drawing.Point(12, 32)
        Me._statusLabel.Size = New System.Drawing.Size(360, 16)
        Me._statusLabel.Name = "_statusLabel"
        Me._progressBar.Location = New System.Drawing.Point(12, 52)
        Me._progressBar.Size = New System.Drawing.Size(360, 18)
        Me._progressBar.Name = "_progressBar"
        Me._detailProgressBar.Location = New System.Drawing.Point(12, 76)
        Me._detailProgressBar.Size = New System.Drawing.Size(360, 18)
        Me._detailProgressBar.Visible = False
        Me._detailProgressBar.Name = "_detailProgressBar"
        Me.btnCancel.Location = New System.Drawing.Point(288, 76)
        Me.btnCancel.Size = New System.Drawing.Size(84, 24)
        Me.btnCancel.Name = "btnCancel"
        Me.ClientSize = New System.Drawing.Size(384, 108)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me._statusLabel)
        Me.Controls.Add(Me._progressBar)
        Me.Controls.Add(Me._detailProgressBar)
        Me.Controls.Add(Me.btnCancel)
        Me.ControlBox = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ProgressForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
    End Sub

End Class
