'－・＋・ツリーを初期化・閉じる、起動の受け渡し
Public Class FormTests

    <Fact>
    Public Sub CollapseExpandAndClear()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/Sub")
        IO.File.WriteAllText(D & "/Top/Sub/a.txt", "a")
        Run({D & "/Top"}, Sub(F)
                              Dim Top = F.TreeView1.Nodes(0)
                              F.TreeView1.SelectedNode = Top
                              ' Button9 collapses the selected node; Button10 then expands it and
                              ' every node beneath it.
                              F.Button9.PerformClick()
                              Assert.False(Top.IsExpanded)
                              F.Button10.PerformClick()
                              Assert.True(Top.IsExpanded And Top.Nodes(0).IsExpanded)
                              ' After Button4 and Button3 the tree is empty, the buttons are
                              ' disabled, and the width and label are reset.
                              F.Button4.PerformClick()
                              F.Button3.PerformClick()
                              Assert.Equal(0, F.TreeView1.Nodes.Count)
                              Assert.Equal({False, False, False}, {F.Button1.Enabled, F.Button3.Enabled, F.Button4.Enabled})
                              Assert.Equal({"488", "←にドラッグして下さい"}, {CStr(F.Width), F.Label1.Text})
                          End Sub)
    End Sub

    <Fact>
    Public Sub CloseSavesChoicesAndEnds()
        ' Runs the test executable under mono in AppDir; its entry point is CloseDriver.Main,
        ' which clicks Close.
        Dim P = Process.Start(New ProcessStartInfo("mono", "EvreDor.Tests.exe") With {.WorkingDirectory = AppDir, .UseShellExecute = False})
        Assert.True(P.WaitForExit(60000))
        ' Exit code 0 shows that End stopped the process, since CloseDriver would otherwise exit
        ' with 3.
        Assert.Equal(0, P.ExitCode)
        Dim S As New EvreDor.Sets
        S.ReadXml(AppDir & "/Sets.xml")
        ' Close saved the combo choices into the same Sets.xml that Run had reset, while Narabi
        ' keeps its default order.
        Assert.Equal({3L, 6L}, {S.inis(0).TGet, S.inis(0).TOut})
        Assert.Equal("作成日時,更新日時,アクセス日時,種類（拡張子）", S.inis(0).Narabi)
    End Sub

    'Mono 6.8 は文書を Process.Start でデスクトップに渡せない（README）。渡す直前までを確かめる
    <Fact>
    Public Sub LaunchHandsPathsToProcessStart()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top")
        IO.File.WriteAllText(D & "/Top/a.txt", "a")
        Run({D & "/Top"}, Sub(F)
                              F.TreeView1.SelectedNode = F.TreeView1.Nodes(0).Nodes(0)
                              F.MenuItem10.PerformClick()
                              F.TextBox1.Text = "a"
                              ' Button5 searches for "a"; selecting the hit shows its full path in
                              ' Label3.
                              F.Button5.PerformClick()
                              F.ListBox1.SelectedIndex = 0
                              Assert.Equal("パス： " & D & "/Top/a.txt", F.Label3.Text)
                              F.Button7.PerformClick()
                              Assert.Equal({"起動出来ないデータです。", "起動出来ないデータです。"}, Messages)
                              '作成したファイルを起動する（はい）と ﾍﾙﾌﾟ は例外を捕まえない
                              Choose(D & "/out.csv")
                              Reply(DialogResult.Yes)
                              ' Answering Yes makes Button1 launch the new file, and the
                              ' Win32Exception escapes even though out.csv is already written.
                              Assert.Throws(Of ComponentModel.Win32Exception)(Sub() F.Button1.PerformClick())
                              Assert.True(IO.File.Exists(D & "/out.csv"))
                              Assert.True(IO.File.Exists(AppDir & "/help/index.html"))
                              ' OnLinkClicked is protected, so it is invoked by reflection, which
                              ' wraps the thrown Win32Exception in a TargetInvocationException.
                              Dim Help = GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                              Dim Err = Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Help.Invoke(F.LinkLabel1, {New LinkLabelLinkClickedEventArgs(F.LinkLabel1.Links(0))}))
                              Assert.IsType(Of ComponentModel.Win32Exception)(Err.InnerException)
                          End Sub)
    End Sub

End Class
