'起動と取込（Sub Main から Form1 へ）
Public Class StartTests

    <Fact>
    Public Sub StartReadsSettings()
        ' With no paths and the settings file present, the form starts on the first import choice
        ' and CSV output, the check box is off and the tree is empty.
        Run({}, Sub(F)
                    Assert.Equal("すべて取込", F.ComboBox1.Text)
                    Assert.Equal("CSVで出力", F.ComboBox2.Text)
                    Assert.False(F.CheckBox1.Checked)
                    Assert.Equal(0, F.TreeView1.Nodes.Count)
                    Assert.Empty(Messages)
                End Sub)
        ' The third argument deletes Sets.xml before the form reads settings, so the only message
        ' is that the settings file was not found.
        Run({}, Sub(F) Assert.Equal({"設定ファイルが見つかりません"}, Messages), Sub() IO.File.Delete(AppDir & "/Sets.xml"))
    End Sub

    <Fact>
    Public Sub StartWithPathsBuildsTree()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/Sub1/Deep")
        IO.Directory.CreateDirectory(D & "/Top/Sub2")
        IO.File.WriteAllText(D & "/Top/a.txt", "a")
        IO.File.WriteAllText(D & "/Top/Sub1/b.csv", "b")
        IO.File.WriteAllText(D & "/Top/Sub1/Deep/c.txt", "c")
        Run({D & "/Top"}, Sub(F)
                              ' In Shape's notation, A marks the folders here and B the files, and
                              ' brackets hold a node's children in tree order.
                              Assert.Equal("Top(A)[a.txt(B),Sub1(A)[b.csv(B),Deep(A)[c.txt(B)]],Sub2(A)]", Shape(F.TreeView1.Nodes))
                              Assert.Equal("取り込み完了！！", F.Label1.Text)
                          End Sub)
    End Sub

    <Fact>
    Public Sub DropFolderAndFile()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/Sub")
        IO.File.WriteAllText(D & "/Top/Sub/a.txt", "a")
        IO.File.WriteAllText(D & "/one.txt", "1")
        Run({}, Sub(F)
                    '新たに一覧を追加：ルートに並ぶ
                    Drop(F, F.MenuItem12, D & "/Top")
                    Drop(F, F.MenuItem12, D & "/one.txt")
                    Assert.Equal("one.txt(B),Top(A)[Sub(A)[a.txt(B)]]", Shape(F.TreeView1.Nodes))
                    '選択中のフォルダ以下に一覧を作成
                    F.TreeView1.SelectedNode = F.TreeView1.Nodes(1).Nodes(0)
                    Drop(F, F.MenuItem11, D & "/one.txt")
                    Drop(F, F.MenuItem11, D & "/Top/Sub")
                    Assert.Equal("one.txt(B),Top(A)[Sub(A)[a.txt(B),one.txt(B),Sub(A)[a.txt(B)]]]", Shape(F.TreeView1.Nodes))
                    'フォルダのみ取込 と ファイルまで取込
                    F.TreeView1.Nodes.Clear()
                    F.TreeView1.SelectedNode = Nothing
                    ' Import choice 2 skips files. The dropped one.txt and the a.txt inside Sub
                    ' are both left out, and only the folders remain.
                    F.ComboBox1.SelectedIndex = 2
                    Drop(F, F.MenuItem12, D & "/Top", D & "/one.txt")
                    Assert.Equal("Top(A)[Sub(A)]", Shape(F.TreeView1.Nodes))
                    ' Import choice 1 includes files, so one.txt now appears as a new root ahead
                    ' of Top.
                    F.ComboBox1.SelectedIndex = 1
                    Drop(F, F.MenuItem12, D & "/one.txt")
                    Assert.Equal("one.txt(B),Top(A)[Sub(A)]", Shape(F.TreeView1.Nodes))
                End Sub)
    End Sub

End Class
