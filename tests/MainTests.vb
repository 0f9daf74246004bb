<Assembly: CollectionBehavior(CollectionBehavior.CollectionPerAssembly)>

Public Class MainTests

    ''' <summary>
    ''' Every test writes MOTO and SAKI into this one file, which the form under test reads; the
    ''' assembly-wide collection attribute puts all tests in one collection, so they run one after
    ''' another.
    ''' </summary>
    Private ReadOnly IniPath As String = Application.StartupPath & "\backup.ini"

    ' A new folder under the temp folder (ASCII), holding the named files.
    Private Shared Function NewFolder(ParamArray names As String()) As String
        ' A fresh GUID name keeps each test's folders apart, and each file holds its own name as
        ' content so a copy can be checked.
        Dim dir = Path.Combine(Path.GetTempPath(), "bkfcopy-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For Each name In names
            File.WriteAllText(Path.Combine(dir, name), name)
        Next
        Return dir
    End Function

    ' Clicks the button; returns the caption and text of the message box it opens, and closes it.
    Private Shared Function ClickAndReadBox(button As Button) As String()
        Dim seen As String() = Nothing
        ' PerformClick does not return while the modal box is open, so a timer ticking on the UI
        ' thread inside the box's loop finds and closes it.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For i = 0 To Application.OpenForms.Count - 1
                    Dim box = Application.OpenForms(i)
                    ' The box is found by its runtime type name, and its message is read from the
                    ' private field msgbox_text by reflection.
                    If box.GetType().Name = "MessageBoxForm" Then
                        ' Stopping first keeps a later tick from touching the box again while it
                        ' closes.
                        timer.Stop()
                        Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        seen = {box.Text, CStr(text.GetValue(box))}
                        box.Close()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        button.PerformClick()
        ' If no box opened, seen stays Nothing and the caller's asserts fail.
        timer.Dispose()
        Return seen
    End Function

    <Fact>
    Public Sub 終了_ClosesTheWindow()
        ' A reused default instance; after a test closes it, the next access creates a new one.
        Dim frm = Global.BkfCopy.My.MyProject.Forms.main
        frm.Show()
        frm.btn終了.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub バックアップ開始_CopiesOnlyTheBakFiles()
        Dim moto = NewFolder("a.bak", "b.bak", "c.txt")
        Dim saki = NewFolder()
        Dim frm = Global.BkfCopy.My.MyProject.Forms.main
        frm.IniFileWrite("BACKUP", "MOTO", moto, IniPath)
        frm.IniFileWrite("BACKUP", "SAKI", saki, IniPath)
        frm.Show()

        Dim box = ClickAndReadBox(frm.btn実行)

        frm.Close()
        ' Two of the three files end in .bak, so the count in the message is 2 and c.txt is left
        ' behind.
        Assert.Equal({"正常終了", "2個のＢＡＫファイルをコピーしました"}, box)
        Assert.Equal({"a.bak", "b.bak"}, Directory.GetFiles(saki).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
        Assert.Equal("a.bak", File.ReadAllText(Path.Combine(saki, "a.bak")))
    End Sub

    <Fact>
    Public Sub バックアップ開始_ReportsAFileInUse()
        Dim moto = NewFolder("a.bak")
        Dim saki = NewFolder("a.bak")
        Dim frm = Global.BkfCopy.My.MyProject.Forms.main
        frm.IniFileWrite("BACKUP", "MOTO", moto, IniPath)
        frm.IniFileWrite("BACKUP", "SAKI", saki, IniPath)
        frm.Show()

        ' The destination a.bak stays open for the whole click; the box must name that file and
        ' the wait cursor must be gone afterwards.
        Using File.OpenRead(Path.Combine(saki, "a.bak"))
            Dim box = ClickAndReadBox(frm.btn実行)

            Assert.Contains("a.bak", box(1))
            Assert.NotEqual(Cursors.WaitCursor, frm.Cursor)
            frm.Close()
        End Using
    End Sub

    <Theory>
    <InlineData(False, True, "a.bak", "フォルダ確認", "バックアップ元のフォルダを確認して下さい")>
    <InlineData(True, False, "a.bak", "フォルダ確認", "バックアップ先のフォルダを確認して下さい")>
    <InlineData(True, True, "a.txt", "bakファイル無", "バックアップするファイルはありません")>
    Public Sub バックアップ開始_ReportsWhatIsMissing(motoExists As Boolean, sakiExists As Boolean, file As String, caption As String, message As String)
        Dim moto = NewFolder(file)
        Dim saki = NewFolder()
        Dim frm = Global.BkfCopy.My.MyProject.Forms.main
        ' Appending -missing points the key at a path never created, so the check for that side
        ' fails.
        frm.IniFileWrite("BACKUP", "MOTO", If(motoExists, moto, moto & "-missing"), IniPath)
        frm.IniFileWrite("BACKUP", "SAKI", If(sakiExists, saki, saki & "-missing"), IniPath)
        frm.Show()

        Dim box = ClickAndReadBox(frm.btn実行)

        frm.Close()
        Assert.Equal({caption, message}, box)
        ' In every case the destination stays empty, including the third, where the source holds
        ' only a.txt.
        Assert.Empty(Directory.GetFiles(saki))
    End Sub
End Class
