''' <summary>
''' Checks that settei round-trips its two folders through backup.ini: values seeded through main
''' appear in the boxes, and after edits and btn登録 the form is disposed, the file holds the new
''' values, and a fresh settei shows them. The test leaves backup.ini holding the /data paths.
''' </summary>
Public Class SetteiTests

    <Fact>
    Public Sub 登録_StoresTheFoldersThatTheDialogShowsNext()
        Dim iniPath = Application.StartupPath & "\backup.ini"
        Dim main = Global.BkfCopy.My.MyProject.Forms.main
        main.IniFileWrite("BACKUP", "MOTO", "/old/moto", iniPath)
        main.IniFileWrite("BACKUP", "SAKI", "/old/saki", iniPath)

        Dim frm As New settei
        frm.Show()
        Assert.Equal({"/old/moto", "/old/saki"}, {frm.txtMoto.Text, frm.txtSaki.Text})
        frm.txtMoto.Text = "/data/moto"
        frm.txtSaki.Text = "/data/saki"
        frm.btn登録.PerformClick()

        Assert.True(frm.IsDisposed)
        Assert.Equal("/data/moto", main.IniFileRead("BACKUP", "MOTO", "", iniPath))
        Assert.Equal("/data/saki", main.IniFileRead("BACKUP", "SAKI", "", iniPath))
        Dim again As New settei
        again.Show()
        Assert.Equal({"/data/moto", "/data/saki"}, {again.txtMoto.Text, again.txtSaki.Text})
        again.Close()
    End Sub
End Class
