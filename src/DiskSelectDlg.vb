''' <summary>
''' The drive dialog: MainForm.SelectDisk fills cmbDrive and the texts, shows it, and reads the
''' drive picked when it closes with OK.
''' </summary>
Public Class DiskSelectDlg

End Class
