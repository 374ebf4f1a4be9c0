Imports System.Reflection

'テスト用：Sub Main で Form1 を起動し、画面の操作とモーダル画面（MsgBox・ファイル選択・ダイアログ）への応答を行う
Module Harness

    Public ReadOnly AppDir As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
    'この実行で表示された MsgBox の本文
    Public Messages As New List(Of String)
    ''' <summary>
    ''' Answers wait here and are taken one per new modal form, in the order the forms appear.
    ''' </summary>
    Private Answers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Holds the modal forms already answered, so a form still open on the next tick is not
    ''' answered twice.
    ''' </summary>
    Private Handled As New List(Of Form)
    ''' <summary>
    ''' True from the moment an answer is dispatched until it runs, so no other modal is picked
    ''' meanwhile.
    ''' </summary>
    Private Busy As Boolean

    '次に開くモーダル画面への応答を順に積む
    Public Sub Answer(ByVal Act As Action(Of Form))
        Answers.Enqueue(Act)
    End Sub

    'MsgBox にボタンで答える
    Public Sub Reply(ByVal Result As DialogResult)
        ' Setting DialogResult on a modal form closes it with that result.
        Answer(Sub(M) M.DialogResult = Result)
    End Sub

    'ファイル・フォルダ選択画面で Path を選ぶ（Nothing ならキャンセル）
    Public Sub Choose(ByVal Path As String)
        Answer(Sub(M)
                   ' On Mono the file and folder dialogs show as a form whose private owner field
                   ' holds the dialog component.
                   Dim Owner = M.GetType.GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(M)
                   If Path Is Nothing Then M.DialogResult = DialogResult.Cancel : Exit Sub
                   If TypeOf Owner Is FolderBrowserDialog Then
                       CType(Owner, FolderBrowserDialog).SelectedPath = Path
                       M.DialogResult = DialogResult.OK
                   Else
                       '利用者と同じく、ファイル名の欄に入力して保存ボタンを押す
                       Dim Field = Function(Name As String) GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Owner)
                       CType(Field("fileNameComboBox"), ComboBox).Text = Path
                       CType(Field("openSaveButton"), Button).PerformClick()
                   End If
               End Sub)
    End Sub

    'ツリーを出力する：出力形式を選び、保存先を答え、「作成したファイルを起動しますか？」には いいえ
    Public Sub Export(ByVal F As EvreDor.Form1, ByVal Choice As Integer, ByVal Path As String)
        F.ComboBox2.SelectedIndex = Choice
        Choose(Path)
        ' Queued after Choose, matching the save dialog first and the launch question second.
        Reply(DialogResult.No)
        F.Button1.PerformClick()
    End Sub

    '設定ファイルを元に戻し、ReadMe 表示済み（FUP あり）の状態から Sub Main で起動して Body を実行する
    Public Sub Run(ByVal Args() As String, ByVal Body As Action(Of EvreDor.Form1), Optional ByVal Prepare As Action = Nothing)
        ' Fresh copies of the default files keep one test's saved settings and filters from
        ' reaching the next test.
        IO.File.Copy(AppDir & "/Sets.default.xml", AppDir & "/Sets.xml", True)
        IO.File.Copy(AppDir & "/Filters.default.xml", AppDir & "/Filters.xml", True)
        IO.File.WriteAllText(AppDir & "/FUP", "")
        If Prepare IsNot Nothing Then Prepare()
        Messages.Clear()
        Handled.Clear()
        Busy = False
        Dim Started As Boolean
        Dim Failure As Exception = Nothing
        ' A Forms timer ticks on the UI thread even inside nested modal loops, so it can answer
        ' dialogs while Body waits in ShowDialog.
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               If Busy Then Exit Sub
                               ' The last open unhandled modal is the newest one, the one
                               ' currently waiting.
                               Dim Modal = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not Handled.Contains(f))
                               Dim Main = Application.OpenForms.OfType(Of EvreDor.Form1).FirstOrDefault
                               If Modal IsNot Nothing Then
                                   Handled.Add(Modal)
                                   Dim Text = Modal.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   ' The msgbox_text field exists only on message boxes, so other
                                   ' dialogs add no entry.
                                   If Text IsNot Nothing Then Messages.Add(Text.GetValue(Modal))
                                   ' With nothing queued the modal is cancelled, so an unexpected
                                   ' dialog cannot hang the test.
                                   Dim Act As Action(Of Form) = If(Answers.Count > 0, Answers.Dequeue, Sub(M) M.DialogResult = DialogResult.Cancel)
                                   Busy = True
                                   ' Posted so that the tick returns first; the modal's own
                                   ' message loop then runs the answer.
                                   Modal.BeginInvoke(Sub()
                                                         Busy = False
                                                         Act(Modal)
                                                     End Sub)
                               ElseIf Not Started AndAlso Main IsNot Nothing AndAlso Main.Visible Then
                                   Started = True
                                   Main.BeginInvoke(Sub()
                                                        Try
                                                            Body(Main)
                                                        Catch ex As Exception
                                                            Failure = ex
                                                        End Try
                                                        ' Closing the main form ends Application.Run,
                                                        ' letting StartUp.Main return even when Body failed.
                                                        Main.Close()
                                                    End Sub)
                               End If
                           End Sub
        T.Start()
        EvreDor.StartUp.Main(Args)
        T.Dispose()
        Answers.Clear()
        ' Rethrown on the test's thread, with the original as the inner exception.
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    'テスト用の一時フォルダ
    Public Function TempDir() As String
        Dim D = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(D)
        Return D
    End Function

    '一覧に収まらない数のファイル（ツリーではそれぞれがルートになる）
    Public Function ManyFiles(ByVal Count As Integer) As String()
        Dim D = TempDir()
        Return Enumerable.Range(1, Count).Select(Function(n)
                                                     IO.File.WriteAllText(D & "/z" & n & ".txt", "")
                                                     Return D & "/z" & n & ".txt"
                                                 End Function).ToArray
    End Function

    'ツリーを「名前(種類)」の入れ子の文字列にする。種類は Tag(0)：A フォルダ、B ファイル、C シート、D 追加
    Public Function Shape(ByVal Nodes As TreeNodeCollection) As String
        ' For example, a folder Top holding a.txt gives "Top(A)[a.txt(B)]".
        Return String.Join(",", Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "(" & CType(n.Tag, String())(0) & ")" & _
                           If(n.Nodes.Count > 0, "[" & Shape(n.Nodes) & "]", "")))
    End Function

    '取込：ツリーへのドロップとメニュー（Form1.TreeView1_DragDrop から ContextMenu2）
    Public Sub Drop(ByVal F As EvreDor.Form1, ByVal Item As MenuItem, ByVal ParamArray Paths() As String)
        Dim Data As New DataObject(DataFormats.FileDrop, Paths)
        Dim Args As New DragEventArgs(Data, 0, 10, 10, DragDropEffects.Copy, DragDropEffects.Copy)
        Dim Menu = F.ContextMenu2
        'Mono の ContextMenu.Show はメニューが閉じるまで戻らないので、クリックと同じく閉じてから実行する
        Dim Pick As EventHandler = Sub() F.BeginInvoke(Sub()
                                                          Dim Tracker = GetType(Menu).GetField("tracker", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Menu)
                                                          Tracker.GetType.GetMethod("Deactivate", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Tracker, Nothing)
                                                          Item.PerformClick()
                                                      End Sub)
        AddHandler Menu.Popup, Pick
        ' OnDragDrop is protected, so reflection calls it on TreeView1 to run the form's drop
        ' handler.
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.TreeView1, {Args})
        RemoveHandler Menu.Popup, Pick
        ' Lets the posted menu call run before Drop returns.
        Application.DoEvents()
    End Sub

End Module
