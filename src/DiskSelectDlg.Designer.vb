<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiskSelectDlg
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
        Me.lblDrive = New System.Windows.Forms.Label
        Me.cmbDrive = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCansel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDrive
        '
        Me.lblDrive.Location = New System.Drawing.Point(12, 20)
        Me.lblDrive.Name = "lblDrive"
        Me.lblDrive.Size = New System.Drawing.Size(60, 20)
        Me.lblDrive.TabIndex = 0
        Me.lblDrive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDrive
        '
        Me.cmbDrive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrive.Location = New System.Drawing.Point(78, 20)
        Me.cmbDrive.Name = "cmbDrive"
        Me.cmbDrive.Size = New System.Drawing.Size(200, 21)
        Me.cmbDrive.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(116, 60)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(78, 26)
        Me.btnOK.TabIndex = 2
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCansel
        '
        Me.btnCansel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCansel.Location = New System.Drawing.Point(200, 60)
        Me.btnCansel.Name = "btnCansel"
        Me.btnCansel.Size = New System.Drawing.Size(78, 26)
        Me.btnCansel.TabIndex = 3
        Me.btnCansel.UseVisualStyleBackColor = True
        '
        'DiskSelectDlg
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCansel
        Me.ClientSize = New System.Drawing.Size(292, 100)
        Me.Controls.Add(Me.btnCansel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.cmbDrive)
        Me.Controls.Add(Me.lblDrive)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DiskSelectDlg"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Drive"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDrive As System.Windows.Forms.Label
    Friend WithEvents cmbDrive As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCansel As System.Windows.Forms.Button
End Class
