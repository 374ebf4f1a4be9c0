'ツリーの右クリックメニュー・名前の変更・検索
Public Class TreeTests

    ''' <summary>
    ''' Creates Top with each named file containing its own name, and returns the path of Top rather
    ''' than of the temporary folder.
    ''' </summary>
    Private Shared Function Folder(ByVal ParamArray Files() As String) As String
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top")
        For Each Name In Files
            IO.File.WriteAllText(D & "/Top/" & Name, Name)
        Next
        Return D & "/Top"
    End Function

    <Fact>
    Public Sub AddMoveRenameAndDelete()
        Run({Folder("a.txt", "b.txt")}, Sub(F)
                                            Dim Top = F.TreeView1.Nodes(0)
                                            F.TreeView1.SelectedNode = Top.Nodes(0)
                                            ' MenuItem2 inserts a new node before the selection,
                                            ' MenuItem3 inserts one after it, and MenuItem4 adds
                                            ' one as a child. The indices shift as nodes are
                                            ' added: Nodes(1) is a.txt again, and Nodes(3) is
                                            ' b.txt.
                                            F.MenuItem2.PerformClick()
                                            F.TreeView1.SelectedNode = Top.Nodes(1)
                                            F.MenuItem3.PerformClick()
                                            F.TreeView1.SelectedNode = Top.Nodes(3)
                                            F.MenuItem4.PerformClick()
                                            Assert.Equal("Top(A)[新規ノード(D),a.txt(B),新規ノード(D),b.txt(B)[新規ノード(D)]]", Shape(F.TreeView1.Nodes))
                                            ' Added nodes are marked D by Shape and use image 1.
                                            Assert.Equal(1, Top.Nodes(0).ImageIndex)
                                            '名前をその場で変更
                                            Top.Nodes(0).BeginEdit()
                                            ' The in-place editor is the TextBox inside the
                                            ' TreeView. EndEdit(False) keeps its text, so the
                                            ' first new node becomes メモ.
                                            F.TreeView1.Controls.OfType(Of TextBox).First.Text = "メモ"
                                            Top.Nodes(0).EndEdit(False)
                                            '移動：b.txt（子ごと）を先頭の前へ、a.txt を最後の次へ
                                            F.TreeView1.SelectedNode = Top.Nodes(3)
                                            ' Reply answers the move prompt in advance. MenuItem6
                                            ' marks the selection to be moved, and while a move is
                                            ' pending only MenuItem7 stays usable of the three
                                            ' checked.
                                            Reply(DialogResult.OK)
                                            F.MenuItem6.PerformClick()
                                            Assert.Equal({True, False, False}, {F.MenuItem7.Enabled, F.MenuItem1.Enabled, F.Button1.Enabled})
                                            F.TreeView1.SelectedNode = Top.Nodes(0)
                                            ' MenuItem8 places the marked node before the
                                            ' selection, and the move carries its children along.
                                            ' This puts b.txt first and restores MenuItem1 and
                                            ' Button1.
                                            F.MenuItem8.PerformClick()
                                            Assert.Equal({False, True, True}, {F.MenuItem7.Enabled, F.MenuItem1.Enabled, F.Button1.Enabled})
                                            F.TreeView1.SelectedNode = Top.Nodes(2)
                                            Reply(DialogResult.OK)
                                            F.MenuItem6.PerformClick()
                                            F.TreeView1.SelectedNode = Top.Nodes(3)
                                            ' MenuItem9 places the marked node after the
                                            ' selection. a.txt, now at index 2, goes after the new
                                            ' node at index 3 and ends up last.
                                            F.MenuItem9.PerformClick()
                                            Assert.Equal("Top(A)[b.txt(B)[新規ノード(D)],メモ(D),新規ノード(D),a.txt(B)]", Shape(F.TreeView1.Nodes))
                                            '自分の３階層下へは、子・孫と同じく移動しない
                                            F.TreeView1.SelectedNode = Top.Nodes(0).Nodes(0)
                                            ' The second click nests under the node added by the
                                            ' first, as the asserted chain shows, so adding a
                                            ' child leaves the new node selected.
                                            F.MenuItem4.PerformClick()
                                            F.MenuItem4.PerformClick()
                                            F.TreeView1.SelectedNode = Top.Nodes(0)
                                            Reply(DialogResult.OK)
                                            F.MenuItem6.PerformClick()
                                            ' The target is three levels below b.txt, which is the
                                            ' node being moved. Both MenuItem8 and MenuItem9 leave
                                            ' the tree unchanged, as they would for a child or
                                            ' grandchild.
                                            F.TreeView1.SelectedNode = Top.Nodes(0).Nodes(0).Nodes(0).Nodes(0)
                                            F.MenuItem8.PerformClick()
                                            F.MenuItem9.PerformClick()
                                            Assert.Equal("Top(A)[b.txt(B)[新規ノード(D)[新規ノード(D)[新規ノード(D)]]],メモ(D),新規ノード(D),a.txt(B)]", Shape(F.TreeView1.Nodes))
                                            F.TreeView1.SelectedNode = Top.Nodes(1)
                                            ' b.txt is still marked after the refused targets.
                                            ' Placing it before メモ, where it already stands, ends
                                            ' the pending move without changing the order.
                                            F.MenuItem8.PerformClick()
                                            '削除：子の無いノードはそのまま確認、キャンセルでは消えず、子のあるノードは別の確認。空になるとメニューが使えなくなる
                                            F.TreeView1.SelectedNode = Top.Nodes(3)
                                            Reply(DialogResult.OK)
                                            ' a.txt has no children, so deleting it asks for plain
                                            ' confirmation with its name, and the OK reply removes
                                            ' it.
                                            F.MenuItem5.PerformClick()
                                            Assert.Equal(3, Top.Nodes.Count)
                                            F.TreeView1.SelectedNode = Top
                                            Reply(DialogResult.Cancel)
                                            ' Top has children, so the warning names the items
                                            ' under it. A Cancel reply keeps Top, and the OK reply
                                            ' that follows removes it.
                                            F.MenuItem5.PerformClick()
                                            Assert.Equal(1, F.TreeView1.Nodes.Count)
                                            Reply(DialogResult.OK)
                                            F.MenuItem5.PerformClick()
                                            ' There are three move prompts, one per MenuItem6
                                            ' click. The delete warning for Top appears twice
                                            ' because it was shown for both the cancelled and the
                                            ' confirmed attempt.
                                            Assert.Equal({"移動先を選択し、【右クリック→ここに移動】を実行して下さい", "移動先を選択し、【右クリック→ここに移動】を実行して下さい", "移動先を選択し、【右クリック→ここに移動】を実行して下さい",
                                                          "『a.txt』を削除します。", "『Top』以下の項目も削除されます", "『Top』以下の項目も削除されます"}, Messages)
                                            Assert.Equal(0, F.TreeView1.Nodes.Count)
                                            ' With the tree empty, MenuItem1, MenuItem5 and
                                            ' MenuItem6 are all disabled.
                                            Assert.Equal({False, False, False}, {F.MenuItem1.Enabled, F.MenuItem5.Enabled, F.MenuItem6.Enabled})
                                            '空のツリーは出力しない
                                            Dim Out = TempDir() & "/out.csv"
                                            ' Exporting an empty tree writes no file at all.
                                            Export(F, 0, Out)
                                            Assert.False(IO.File.Exists(Out))
                                        End Sub)
    End Sub

    <Fact>
    Public Sub SearchPanel()
        ' ManyFiles(30) adds 30 more roots, so Nodes(30) exists and the list can be scrolled away
        ' from the first root.
        Run({Folder("Alpha.txt", "beta.csv", "gamma.txt")}.Concat(ManyFiles(30)).ToArray, Sub(F)
                                                               ' Button4 opens the search panel by widening the
                                                               ' form to 720 and changes its own text to the
                                                               ' closing label. The last click narrows the form
                                                               ' back to 488.
                                                               F.Button4.PerformClick()
                                                               Assert.Equal({"720", "≪≪検索画面を閉じる"}, {CStr(F.Width), F.Button4.Text})
                                                               '追加したノードは検索されない
                                                               F.TreeView1.SelectedNode = F.TreeView1.Nodes(0)
                                                               F.MenuItem4.PerformClick()
                                                               ' The terms are split on both the full-width space
                                                               ' ChrW(&H3000) and an ASCII space. "^alpha" matches
                                                               ' Alpha.txt, so matching ignores case. "新規" finds
                                                               ' nothing because the node added just before is
                                                               ' skipped.
                                                               F.TextBox1.Text = "^alpha" & ChrW(&H3000) & "csv$ 新規"
                                                               '一覧を下までスクロールしても、検索は最初のルートから
                                                               F.TreeView1.TopNode = F.TreeView1.Nodes(30)
                                                               F.Button5.PerformClick()
                                                               ' The label reports a single hit with CheckBox2 off.
                                                               ' Turning CheckBox2 on lists two hits, Alpha.txt and
                                                               ' beta.csv, in tree order.
                                                               Assert.Equal(vbCrLf & "検索結果　　1件見つかりました", F.Label2.Text)
                                                               F.CheckBox2.Checked = True
                                                               F.Button5.PerformClick()
                                                               Assert.Equal({"Alpha.txt", "beta.csv"}, F.ListBox1.Items.Cast(Of String).ToArray)
                                                               F.ListBox1.SelectedIndex = 1
                                                               ' Selecting result 1 shows the path stored in Tag(1)
                                                               ' of the matching node, beta.csv, which is the
                                                               ' second child of the first root.
                                                               Assert.Equal("パス： " & F.TreeView1.Nodes(0).Nodes(1).Tag(1), F.Label3.Text)
                                                               ' An unbalanced "(" cannot be used as a pattern. It
                                                               ' produces the single error message and a "not
                                                               ' found" result instead of an exception.
                                                               F.TextBox1.Text = "("
                                                               F.Button5.PerformClick()
                                                               Assert.Equal({"検索できない文字列があります。" & vbCrLf & "条件を変更して下さい。"}, Messages)
                                                               Assert.Equal(vbCrLf & "検索結果　　見つかりませんでした", F.Label2.Text)
                                                               ' Button6 empties the condition, restores the hint
                                                               ' text and clears the result list.
                                                               F.Button6.PerformClick()
                                                               Assert.Equal({"", "条件を複数指定する場合は空白で区切って下さい", "0"}, {F.TextBox1.Text, F.Label2.Text, CStr(F.ListBox1.Items.Count)})
                                                               F.Button4.PerformClick()
                                                               Assert.Equal({"488", "検索≫≫"}, {CStr(F.Width), F.Button4.Text})
                                                           End Sub)
    End Sub

End Class
