''' <summary>
''' Shows the MOTO and SAKI values from the BACKUP section of backup.ini, beside the executable, in
''' two text boxes on load, and on btn登録 writes both boxes back through main and closes.
''' </summary>
Public Class settei

    Private Sub settei_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtMoto.Text = main.IniFileRead("BACKUP", "MOTO", "", Application.StartupPath & "\backup.ini")
        txtSaki.Text = main.IniFileRead("BACKUP", "SAKI", "", Application.StartupPath & "\backup.ini")
    End Sub

    Private Sub btn登録_Click(sender As Object, e As EventArgs) Handles btn登録.Click
        main.IniFileWrite("BACKUP", "MOTO", txtMoto.Text, Application.StartupPath & "\backup.ini")
        main.IniFileWrite("BACKUP", "SAKI", txtSaki.Text, Application.StartupPath & "\backup.ini")
        Me.Close()
    End Sub
End Class
