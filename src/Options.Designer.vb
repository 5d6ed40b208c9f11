<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Options
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lFont = New System.Windows.Forms.Label()
        Me.cbFontName = New System.Windows.Forms.ComboBox()
        Me.nudFontSize = New System.Windows.Forms.NumericUpDown()
        Me.lToolbar = New System.Windows.Forms.Label()
        Me.cbToolbar = New System.Windows.Forms.ComboBox()
        Me.chkCD = New System.Windows.Forms.CheckBox()
        Me.chkNet = New System.Windows.Forms.CheckBox()
        Me.lSeparator = New System.Windows.Forms.Label()
        Me.tbSeparator = New System.Windows.Forms.TextBox()
        Me.lNote = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.nudFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lFont
        '
        Me.lFont.AutoSize = True
        Me.lFont.Location = New System.Drawing.Point(12, 15)
        Me.lFont.Name = "lFont"
        Me.lFont.Text = "Tree font:"
        '
        'cbFontName
        '
        Me.cbFontName.Location = New System.Drawing.Point(130, 12)
        Me.cbFontName.Name = "cbFontName"
        Me.cbFontName.Size = New System.Drawing.Size(180, 24)
        Me.cbFontName.TabIndex = 0
        '
        'nudFontSize
        '
        Me.nudFontSize.DecimalPlaces = 2
        Me.nudFontSize.Location = New System.Drawing.Point(316, 12)
        Me.nudFontSize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.nudFontSize.Maximum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.nudFontSize.Name = "nudFontSize"
        Me.nudFontSize.Size = New System.Drawing.Size(70, 24)
        Me.nudFontSize.TabIndex = 1
        Me.nudFontSize.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'lToolbar
        '
        Me.lToolbar.AutoSize = True
        Me.lToolbar.Location = New System.Drawing.Point(12, 47)
        Me.lToolbar.Name = "lToolbar"
        Me.lToolbar.Text = "Toolbar location:"
        '
        'cbToolbar
        '
        Me.cbToolbar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbToolbar.Items.AddRange(New Object() {"Top", "Bottom", "Left", "Right"})
        Me.cbToolbar.Location = New System.Drawing.Point(130, 44)
        Me.cbToolbar.Name = "cbToolbar"
        Me.cbToolbar.Size = New System.Drawing.Size(180, 24)
        Me.cbToolbar.TabIndex = 2
        '
        'chkCD
        '
        Me.chkCD.AutoSize = True
        Me.chkCD.Location = New System.Drawing.Point(15, 78)
        Me.chkCD.Name = "chkCD"
        Me.chkCD.TabIndex = 3
        Me.chkCD.Text = "Show CD-ROM drives"
        '
        'chkNet
        '
        Me.chkNet.AutoSize = True
        Me.chkNet.Location = New System.Drawing.Point(200, 78)
        Me.chkNet.Name = "chkNet"
        Me.chkNet.TabIndex = 4
        Me.chkNet.Text = "Show network drives"
        '
        'lSeparator
        '
        Me.lSeparator.AutoSize = True
        Me.lSeparator.Location = New System.Drawing.Point(12, 111)
        Me.lSeparator.Name = "lSeparator"
        Me.lSeparator.Text = "Size separator:"
        '
        'tbSeparator
        '
        Me.tbSeparator.Location = New System.Drawing.Point(130, 108)
        Me.tbSeparator.Name = "tbSeparator"
        Me.tbSeparator.Size = New System.Drawing.Size(60, 24)
        Me.tbSeparator.TabIndex = 5
        '
        'lNote
        '
        Me.lNote.Location = New System.Drawing.Point(12, 140)
        Me.lNote.Name = "lNote"
        Me.lNote.Size = New System.Drawing.Size(374, 36)
        Me.lNote.Text = "Drive filters and separator take effect at the next tree reload <F8>."
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(230, 184)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 28)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(311, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'Options
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(398, 224)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lFont, Me.cbFontName, Me.nudFontSize, Me.lToolbar, Me.cbToolbar, Me.chkCD, Me.chkNet, Me.lSeparator, Me.tbSeparator, Me.lNote, Me.btnOK, Me.btnCancel})
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Options"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        CType(Me.nudFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lFont As System.Windows.Forms.Label
    Friend WithEvents cbFontName As System.Windows.Forms.ComboBox
    Friend WithEvents nudFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents lToolbar As System.Windows.Forms.Label
    Friend WithEvents cbToolbar As System.Windows.Forms.ComboBox
    Friend WithEvents chkCD As System.Windows.Forms.CheckBox
    Friend WithEvents chkNet As System.Windows.Forms.CheckBox
    Friend WithEvents lSeparator As System.Windows.Forms.Label
    Friend WithEvents tbSeparator As System.Windows.Forms.TextBox
    Friend WithEvents lNote As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
