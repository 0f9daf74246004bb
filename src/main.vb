Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices

Public Class main

    ''' <summary>
    ''' Source folder path, reloaded on each run; it stays Nothing or keeps its last value if
    ''' backup.ini is absent.
    ''' </summary>
    Dim wkMoto As String
    Dim wkSaki As String

    '===========================================================================================
    ' iniファイル書込み
    '===========================================================================================
    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    '===========================================================================================
    ' iniファイル読込み
    '===========================================================================================
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefValue As String, ByVal lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32

    ''' <summary>
    ''' Fills a 255-space buffer that the API overwrites with the value plus a null, then keeps the
    ''' text before the first Chr(0); a value "D:\data" puts the null at position 8, so Left takes 7
    ''' characters.
    ''' </summary>
    Function IniFileRead(ByVal SecName As String, ByVal KeyName As String, ByVal DefValue As String, ByVal Filename As String) As String
        Dim tmpdata As String
        tmpdata = Space(255)
        Call GetPrivateProfileString(SecName, KeyName, DefValue, tmpdata, Len(tmpdata), Filename)
        IniFileRead = Microsoft.VisualBasic.Left(tmpdata, InStr(tmpdata, Chr(0)) - 1)
    End Function

    Sub IniFileWrite(ByVal SecName As String, ByVal KeyName As String, ByVal Param As String, ByVal Filename As String)
        ' The API's return value is ignored, so a failed write goes unreported.
        Call WritePrivateProfileString(SecName, KeyName, Param, Filename)
    End Sub


    Private Sub btn終了_Click(sender As Object, e As EventArgs) Handles btn終了.Click
        Me.Close()
    End Sub

    Private Sub フォルダ設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フォルダ設定ToolStripMenuItem.Click
        Dim frm As New settei
        frm.ShowDialog()
        Return

    End Sub

    Private Sub btn実行_Click(sender As Object, e As EventArgs) Handles btn実行.Click

        Try
            ' Reading on every click means edits to backup.ini apply without restarting.
            If System.IO.File.Exists(Application.StartupPath & "\backup.ini") Then
                wkMoto = Me.IniFileRead("BACKUP", "MOTO", "", Application.StartupPath & "\backup.ini")
                wkSaki = Me.IniFileRead("BACKUP", "SAKI", "", Application.StartupPath & "\backup.ini")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' A Nothing or empty path fails Directory.Exists, so a missing INI ends here with a
        ' message.
        If Not System.IO.Directory.Exists(wkMoto) Then
            MessageBox.Show("バックアップ元のフォルダを確認して下さい", "フォルダ確認")
            Return

        End If
        If Not System.IO.Directory.Exists(wkSaki) Then
            MessageBox.Show("バックアップ先のフォルダを確認して下さい", "フォルダ確認")
            Return

        End If

        ' Only the source folder's top level is searched; subfolders are not included.
        Dim files As String() = System.IO.Directory.GetFiles(wkMoto, "*.bak")
        Dim icnt As Int64 = 0

        If files.Length > 0 Then

            Me.Cursor = Cursors.WaitCursor

            Try
                For Each path As String In files
                    ' The True argument overwrites a same-named file in the destination.
                    System.IO.File.Copy(path, wkSaki & "\" & System.IO.Path.GetFileName(path), True)
                    icnt = icnt + 1
                Next
            Catch ex As Exception
                Me.Cursor = Cursors.Arrow
                MessageBox.Show(ex.Message)
                Return
            End Try

            Me.Cursor = Cursors.Arrow

            ' With three files copied, icnt is 3 and the message begins "3個".
            MessageBox.Show(icnt.ToString.Trim & "個のＢＡＫファイルをコピーしました", "正常終了")

        Else

            MessageBox.Show("バックアップするファイルはありません", "bakファイル無")

        End If

    End Sub
End Class
