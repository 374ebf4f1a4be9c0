'設定・取込フィルタ・拡大表示・フォルダチェックの各画面（Form1 のボタンから）
Public Class DialogTests

    <Fact>
    Public Sub SettingChangesColumnsAndCancelKeepsFile()
        ' Each Answer is queued before the button that opens its dialog, because the harness hands
        ' queued answers to modal forms in the order they appear.
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top")
        IO.File.WriteAllText(D & "/Top/a.txt", New String("x"c, 3000))
        Run({D & "/Top"}, Sub(F)
                              Answer(Sub(M)
                                         Dim S = CType(M, EvreDor.Setting)
                                         S.RadioButton2.Checked = True
                                         S.CheckBox2.Checked = False
                                         S.CheckBox4.Checked = False
                                         ' Index 3 moved up twice ends at index 1, so 種類（拡張子）, the
                                         ' fourth entry, becomes second in Narabi.
                                         S.ListBox1.SelectedIndex = 3
                                         S.Button3.PerformClick()
                                         S.Button3.PerformClick()
                                         S.Button1.PerformClick()
                                     End Sub)
                              F.Button8.PerformClick()
                              Export(F, 0, D & "/out.csv")
                              Dim Lines = IO.File.ReadAllLines(D & "/out.csv", Text.Encoding.GetEncoding(932))
                              Assert.Equal("ファイル名称,,,サイズ,種類,最終更新日付", Lines(0))
                              ' With RadioButton2 the size reads in KB: 3000 bytes divided by 1024
                              ' gives 2.93 KB.
                              Assert.StartsWith("　　└──,a.txt,,2.93 KB,txt,", Lines(2))
                              ' A snapshot of the file that OK just saved, to compare after the
                              ' cancelled second visit.
                              Dim Before = IO.File.ReadAllText(AppDir & "/Sets.xml")
                              Assert.Contains("<Narabi>作成日時,種類（拡張子）,更新日時,アクセス日時</Narabi>", Before)
                              Answer(Sub(M)
                                         CType(M, EvreDor.Setting).CheckBox1.Checked = False
                                         CType(M, EvreDor.Setting).Button2.PerformClick()
                                     End Sub)
                              ' Cancelling after unticking CheckBox1 must leave Sets.xml exactly
                              ' as before.
                              F.Button8.PerformClick()
                              Assert.Equal(Before, IO.File.ReadAllText(AppDir & "/Sets.xml"))
                          End Sub)
    End Sub

    <Fact>
    Public Sub FilterSetListDecidesImport()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top")
        For Each Name In {"a.txt", "b.csv", "c.log"}
            IO.File.WriteAllText(D & "/Top/" & Name, Name)
        Next
        Run({}, Sub(F)
                    '利用者と同じく一覧の入力行に打ち込む：TXT は取り込むにチェックして次の行へ、csv は入力中のまま OK
                    Answer(Sub(M)
                               Dim G = CType(M, EvreDor.FilterSet).DataGridView1
                               ' TXT gets its Flag ticked, which moves the current cell and
                               ' commits the row; csv is left in edit mode, so only the EndEdit in
                               ' Button1 commits it.
                               For Each Exe In {"TXT", "csv"}
                                   G.CurrentCell = G(0, G.NewRowIndex)
                                   G.BeginEdit(True)
                                   G.EditingControl.Text = Exe
                                   If Exe = "TXT" Then G.CurrentCell = G(1, G.CurrentCellAddress.Y) : G.CurrentCell.Value = True
                               Next
                               CType(M, EvreDor.FilterSet).Button1.PerformClick()
                           End Sub)
                    F.Button11.PerformClick()
                    Dim Saved = IO.File.ReadAllText(AppDir & "/Filters.xml")
                    'もう一度開くと保存した行が並ぶ。キャンセルは何も変えない
                    Dim Shown As String = Nothing
                    Answer(Sub(M)
                               Dim G = CType(M, EvreDor.FilterSet).DataGridView1
                               ' The grid's new-row line reads as "/" at the end because both of
                               ' its cells are empty.
                               Shown = String.Join(",", G.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "/" & r.Cells(1).Value))
                               G.Rows.Add("log", True)
                               ' Button2 discards the added log row, so Filters.xml stays as
                               ' saved.
                               CType(M, EvreDor.FilterSet).Button2.PerformClick()
                           End Sub)
                    F.Button11.PerformClick()
                    Assert.Equal("TXT/True,csv/False,/", Shown)
                    Assert.Equal(Saved, IO.File.ReadAllText(AppDir & "/Filters.xml"))
                    ' With CheckBox1 on, only a.txt comes in, matching the ticked TXT entry
                    ' despite the case difference, while the unticked csv and the unlisted log
                    ' stay out; with it off, all three come in.
                    F.CheckBox1.Checked = True
                    Drop(F, F.MenuItem12, D & "/Top")
                    Assert.Equal("Top(A)[a.txt(B)]", Shape(F.TreeView1.Nodes))
                    F.Button3.PerformClick()
                    F.CheckBox1.Checked = False
                    Drop(F, F.MenuItem12, D & "/Top")
                    Assert.Equal("Top(A)[a.txt(B),b.csv(B),c.log(B)]", Shape(F.TreeView1.Nodes))
                End Sub)
    End Sub

    <Fact>
    Public Sub EnlargedViewShowsSameTree()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/Sub")
        IO.File.WriteAllText(D & "/Top/Sub/a.txt", "a")
        Run({D & "/Top"}.Concat(ManyFiles(30)).ToArray, Sub(F)
                              '一覧をスクロールしていても、すべてのルートを写す
                              F.TreeView1.TopNode = F.TreeView1.Nodes(30)
                              Dim Seen As String = Nothing
                              Dim Images, Size As Integer
                              Answer(Sub(M)
                                         Dim B = CType(M, EvreDor.bigf)
                                         ' Close hides a modal form rather than disposing it, so
                                         ' its tree can still be read afterwards.
                                         M.Close()
                                         Seen = Shape(B.TreeView1.Nodes) & B.TreeView1.Nodes(0).Nodes(0).Nodes(0).ImageIndex
                                         Images = B.TreeView1.ImageList.Images.Count
                                         Size = B.TreeView1.ImageList.ImageSize.Width
                                     End Sub)
                              F.Button12.PerformClick()
                              Assert.Equal(Shape(F.TreeView1.Nodes) & F.TreeView1.Nodes(0).Nodes(0).Nodes(0).ImageIndex, Seen)
                              ' The enlarged tree carries as many images as ImageList2, but at 64
                              ' pixels wide.
                              Assert.Equal({F.ImageList2.Images.Count, 64}, {Images, Size})
                          End Sub)
    End Sub

    ''' <summary>
    ''' The libc mkdir takes raw bytes, so the test can make a directory name that is not valid
    ''' UTF-8.
    ''' </summary>
    <Runtime.InteropServices.DllImport("libc")>
    Private Shared Function mkdir(ByVal Path As Byte(), ByVal Mode As Integer) As Integer
    End Function

    <Fact>
    Public Sub FolderCheckListsUnreadableFolders()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/Good")
        'Windows から持ってきた Shift-JIS の名前は UTF-8 として読めず、root でも開けない
        mkdir(Text.Encoding.UTF8.GetBytes(D & "/Top/Good/").Concat(Text.Encoding.GetEncoding(932).GetBytes("テスト")).Concat({CByte(0)}).ToArray, &O755)
        ' Queues the FolderCHK answer, then the folder choice for the FolderBrowserDialog that its
        ' Button1 opens, matching the order in which the modal forms appear.
        Dim Check = Function(F As EvreDor.Form1, Path As String)
                        Dim Found As String() = Nothing
                        Answer(Sub(M)
                                   Dim C = CType(M, EvreDor.FolderCHK)
                                   C.Button1.PerformClick()
                                   Found = C.ListBox1.Items.Cast(Of String).Concat({C.Label1.Text}).ToArray
                                   M.Close()
                               End Sub)
                        Choose(Path)
                        F.Button13.PerformClick()
                        Return Found
                    End Function
        Run({}, Sub(F)
                    Dim Found = Check(F, D & "/Top")
                    Assert.Equal(2, Found.Length)
                    ' Only the bad subfolder is listed, as its path, " ： " and the message,
                    ' followed by the count label.
                    Assert.Matches("^" & D & "/Top/Good/.+ ： .+", Found(0))
                    Assert.Equal("1件のフォルダが取り込めません。", Found(1))
                    IO.Directory.CreateDirectory(D & "/Fine/Sub")
                    ' A readable tree leaves the list empty, so just the label text comes back.
                    Assert.Equal({"すべてのフォルダを取り込めます。"}, Check(F, D & "/Fine"))
                End Sub)
    End Sub

End Class
