' Builds a tree of files and folders in TreeView1 from paths dropped on it or passed at startup.
' The user can add, move, delete, search and open its nodes, and export the tree as CSV, text,
' HTML, an Excel workbook or a copied folder skeleton. Import runs from the drop handler through
' ToriSet and Torikomi into addDirect, addChDir and addFileToC; once STFlag is set, these nest new
' nodes under TreeView1.SelectedNode, and otherwise they put them at the root. Each node's Tag is
' a String array: element 0 marks its kind ("A" folder, "B" file, "C" Excel sheet, "D" node added
' by hand) and element 1 holds the disk path, and export, search and launching all read it.
' GetIcon caches one image per icon key, appending to ImageList1 and ImageList2 together and
' recording the key in ExsData.Extens, so a row index doubles as an image index.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.IO
Imports System.Threading
Imports ADODB
Imports System.Reflection
Imports System.GC


Public Class Form1
    Inherits System.Windows.Forms.Form
#Region " Windows フォーム デザイナで生成されたコード "

    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region
    ''' <summary>
    ''' Working node for moves and export: set to the node to select after IdouEnd removes the
    ''' original, and reused by Button1_Click as the cursor while measuring tree depth.
    ''' </summary>
    Dim WorkNode As New TreeNode    '移動中の選択されていたノード
    ''' <summary>
    ''' The node picked by MenuItem6 to be moved; MenuItem8 and MenuItem9 insert a clone of it and
    ''' IdouEnd removes this original, so it must still be in the tree when a move finishes.
    ''' </summary>
    Dim MoveNode As New TreeNode   '移動中の選択ノード
    Dim Lindex As Integer     '処理ファイル（フォルダ）数
    Dim Lflag As Integer      '処理中取得フラグ
    Dim Wflag As Integer      'チェック時に使用
    Dim OKflag As Integer     'チェック時に使用
    Dim NewCnt As Integer     '新規追加によるＩＤ
    Dim DelCnt As Integer     '削除時によるＩＤ
    Dim NowIndex As Integer   '最後に選択されていたノード
    Dim Mindex As Integer     'アイコン指定数値
    ''' <summary>
    ''' True once a top-level node exists for the current import; while true, addChDir and
    ''' addFileToC append to TreeView1.SelectedNode instead of the root collection.
    ''' </summary>
    Dim STFlag As Boolean    'topノード
    ''' <summary>
    ''' Set through ParaIs before the form loads; when true, Form1_Load imports StrArgs at once
    ''' instead of waiting for a drop.
    ''' </summary>
    Dim Para As Boolean      '起動パラメータ( True:ダイレクト起動）
    ''' <summary>
    ''' True when an import starts with no node selected, which forces STFlag back to False before
    ''' each dropped item so every item becomes a root node.
    ''' </summary>
    Dim RTFlag As Boolean    'ルート時フラグ
    Dim OKF As Boolean
    ''' <summary>
    ''' Hidden list filled by SheetsGet with the sheet names of one workbook; addFileToC reads it
    ''' right after each call, so its contents belong to the last workbook read.
    ''' </summary>
    Dim sheetlist As New ListBox       'Excelシートリスト（取込時のみ）
    Dim StrArgs() As String   '起動パラメータ文字列
    ''' <summary>
    ''' Hidden list kept index for index in step with ListBox1: ListBox1 shows matched node texts
    ''' and this list holds the matching paths for Button7 and the path label.
    ''' </summary>
    Dim KList As New ListBox '検索文字リストリスト
    ''' <summary>
    ''' Icon key table: row n pairs a key (extension, exe file name, "Drive", "Folder", or the fixed
    ''' "Sheet" and "Node") with image index n in ImageList1 and ImageList2.
    ''' </summary>
    Dim ExsData As New exs
    ''' <summary>
    ''' Import depth from ComboBox1's index plus one: 1 adds files and the sheets of .xls workbooks,
    ''' 2 adds files, 3 adds folders only.
    ''' </summary>
    Dim TGet As Integer
    ''' <summary>
    ''' Output kind from ComboBox2's index plus one: 1 CSV, 2 text, 3 HTML, 4 Excel, 5 Excel linking
    ''' to disk paths, 6 Excel linking to tree paths, 7 folder-structure copy.
    ''' </summary>
    Dim TOut As Integer
    ''' <summary>
    ''' Column switches loaded from Sets.xml for size, creation time, last-write time, last-access
    ''' time (TMaker) and extension; each one that is true adds one export column.
    ''' </summary>
    Dim TSize As Boolean
    Dim TMdate As Boolean
    Dim TKdate As Boolean
    Dim TMaker As Boolean
    Dim TKind As Boolean
    Dim Filstr As String
    ''' <summary>
    ''' Paths from the last drop, held until a menu choice calls ToriSet.
    ''' </summary>
    Dim DropNames() As String
    ''' <summary>
    ''' Placement mode of the pending import: 0 right after a drop, 1 to put the dropped items under
    ''' the selected node, 2 to add each one as a new root entry.
    ''' </summary>
    Dim ToriFLG As Integer
    Dim Filters As New Filters
    'ファイルカウント用
    Dim ToriCnt As Long
    ''' <summary>
    ''' Order of the optional date and kind export columns, split from the comma-separated Narabi
    ''' setting; entries matching none of the four known captions are ignored.
    ''' </summary>
    Dim Komoku() As String
    ''' <summary>
    ''' Size format: 0 writes the byte count, 1 the shell's formatted size from fGetFormatByteSize;
    ''' any other value leaves the size cell empty.
    ''' </summary>
    Dim tani As Integer
    ''' <summary>
    ''' ComboBox choices kept apart from TGet and TOut so that SaveSetD can write the user's last
    ''' selections back to Sets.xml on exit.
    ''' </summary>
    Dim TGETK As Integer
    Dim TOUTK As Integer



#Region "表示関連"

    'フォームロード時の処理
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '二重起動チェック
        If Diagnostics.Process.GetProcessesByName(Diagnostics.Process.GetCurrentProcess.ProcessName).Length > 1 Then
            '既に起動していると判断する場合の処理
            End
        End If
        'ReadMeが起動済みかチェックする
        Dim AppP As String
        ' If another process with the same name is running, End stops this copy first. A missing
        ' FUP marker file next to the executable means first run, so the ReadMe is shown and the
        ' marker is created.
        AppP = Application.ExecutablePath   'アプリケーションのパスを得る
        If Not File.Exists(Path.GetDirectoryName(AppP) & "\FUP") Then
            ReadMeKidou(Path.GetDirectoryName(AppP))
        End If
        'WebBrowserに表示するURLを変更して、表示するページを変更する
        Dim HP As String = Path.GetDirectoryName(AppP) & "\help\urls\"
        Dim randamu As New Random
        Dim KazU As Integer
        KazU = randamu.Next(1, 8)
        Me.WebBrowser1.Url = New Uri(HP & CStr(KazU) & ".html")

        Try

            ' The item order is fixed: TGet and TOut are the selected index plus one, so inserting
            ' or reordering entries shifts every stored setting and every Select Case on them.
            ComboBox1.Items.Add("すべて取込")
            ComboBox1.Items.Add("ファイルまで取込")
            ComboBox1.Items.Add("フォルダのみ取込")

            ComboBox2.Items.Add("CSVで出力")
            ComboBox2.Items.Add("テキストで出力")
            ComboBox2.Items.Add("HTMLで出力")
            ComboBox2.Items.Add("Excelで出力")
            ComboBox2.Items.Add("Excelで出力（リンク有:絶対参照）")
            ComboBox2.Items.Add("Excelで出力（リンク有:相対参照）")
            ComboBox2.Items.Add("フォルダ構造をコピー")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try
        ' ImageList2 starts as a copy of ImageList1, and GetIcon later appends to both, so the two
        ' lists keep the same images at the same indexes; Button12_Click copies ImageList2 into
        ' the second view.
        ImageList2.Images.Clear()
        Dim i As Integer = 0
        For i = 1 To ImageList1.Images.Count
            ImageList2.Images.Add(ImageList1.Images.Item(i - 1))
        Next i

        'ExtensTableの起動時クリア
        ExsData.Extens.Clear()

        'Xmlの読み込み
        XmlGet()

        ' アイコン取得用にシートのアイコンをセット
        Try

            ' The fixed rows sit at 0 and 1 to match ImageIndex 0 used for sheet nodes and 1 used
            ' for hand-added nodes. ExChk also returns 0 on a miss, so GetIcon treats Mindex 0 as
            ' not cached.
            ExsData.Extens.AddExtensRow("Sheet", 0)
            ExsData.Extens.AddExtensRow("Node", 1)

            STFlag = False  'topノード
            RTFlag = False
            OKF = False
            NowIndex = 0
            ' Direct start: the paths passed in through ParaStr are imported with ToriFLG still 0
            ' and TGet as loaded by XmlGet, then the tree menus are enabled as after a normal
            ' import.
            If Para Then
                Me.Show()
                Label1.Text = "取り込み中・・・・・" & vbCrLf & "しばらくお待ち下さい・・・・・"
                Label1.Refresh()
                TreeView1.AllowDrop = False
                Me.Activate()
                Call Torikomi(StrArgs)
                MenuItem1.Enabled = True
                MenuItem5.Enabled = True
                MenuItem6.Enabled = True
                MenuItem10.Enabled = True
                MenuItem7.Enabled = False
                TreeView1.AllowDrop = True
            Else
                MenuItem1.Enabled = False
                MenuItem5.Enabled = False
                MenuItem6.Enabled = False
                MenuItem7.Enabled = False
                MenuItem10.Enabled = False
                TreeView1.AllowDrop = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' A drop only records the paths and pops up ContextMenu2; the import itself runs later in
    ''' ToriSet, which reads DropNames and the ToriFLG set by MenuItem11 or MenuItem12.
    ''' </summary>
    Private Sub TreeView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Return
        DropNames = CType(e.Data.GetData(DataFormats.FileDrop), String())

        'Treeviewのマウスカーソルの位置にコンテキストメニューを表示する
        Dim Mp As Point
        Mp = MousePosition
        ' MousePosition is in screen coordinates. Subtracting the form's screen location and a
        ' fixed 20/40 pixel margin gives an approximate point for Show, which places the menu
        ' relative to TreeView1.
        Mp.X = Mp.X - Me.Location.X - 20
        Mp.Y = Mp.Y - Me.Location.Y - 40

        ' Reset so that a placement mode from an earlier drop does not carry over, and restart the
        ' progress counter for this import.
        ToriFLG = 0

        'ファイルカウント用
        ToriCnt = 0

        ContextMenu2.Show(TreeView1, Mp)

    End Sub

    ''' <summary>
    ''' Imports each path in DirNames: folders go through addDirect and files through addFileToC.
    ''' Where each top-level item lands depends on RTFlag, STFlag and ToriFLG, and
    ''' TreeView1.SelectedNode is the insertion point that the helpers read and move.
    ''' </summary>
    Private Sub Torikomi(ByVal DirNames() As String)

        Dim i As Integer
        Dim UB As Integer
        Dim di As System.IO.DirectoryInfo

        Dim IniNode As New TreeNode

        If TreeView1.SelectedNode Is Nothing Then
            RTFlag = True
        Else
            RTFlag = False
        End If

        ' Mode 1 with an existing tree keeps STFlag and remembers the selected node as the parent
        ' for every dropped item; any other mode clears STFlag so the first item added becomes a
        ' root.
        If STFlag = True Then
            If ToriFLG = 1 Then
                IniNode = TreeView1.SelectedNode
            Else
                STFlag = False
            End If
        End If

        UB = UBound(DirNames)
        TreeView1.BeginUpdate()

        ' Sorted is on only during the import, so new nodes are placed alphabetically; it is
        ' turned off afterwards so nodes inserted by the menu handlers stay where they are put.
        TreeView1.Sorted = True
        ' Lindex goes up by one per import call.
        Lindex += 1

        For i = 0 To UB

            ' Mode 2 clears STFlag before every item, so each dropped path starts its own root
            ' node.
            If ToriFLG = 2 Then
                STFlag = False
            End If

            ' Every item starts from the same insertion point, because the helpers leave
            ' SelectedNode on the last folder they added.
            TreeView1.SelectedNode = IniNode

            ' A three-character path is a drive root such as "D:\", which is opened by its first
            ' two characters, "D:".
            If DirNames(i).Length = 3 Then
                di = New System.IO.DirectoryInfo(DirNames(i).Substring(0, 2))
            Else
                di = New System.IO.DirectoryInfo(DirNames(i))
            End If

            ' With nothing selected at the start, STFlag is cleared for each item, so each item
            ' becomes a root node whatever the mode.
            If RTFlag = True Then
                STFlag = False
            End If

            ' Any item without the Directory attribute counts as a file. Folders go to addDirect.
            If (di.Attributes And IO.FileAttributes.Directory) = 0 Then
                ' With TGet 3 (folders only), loose files that were dropped directly are not
                ' added.
                If TGet < 3 Then
                    'ファイル
                    Call addFileToC(DirNames(i))
                End If
            Else
                'ディレクトリ
                Call addDirect(DirNames(i))
            End If

        Next
        di = Nothing

        TreeView1.EndUpdate()

        TreeView1.Refresh()

        ' Import finished: the output, clear and search buttons become usable, and OKF records
        ' that the tree holds imported data.
        Button1.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        Label1.AllowDrop = True
        Label1.Text = "取り込み完了！！"
        TreeView1.Sorted = False
        OKF = True
        ' Mode 2 ends with every node collapsed.
        If ToriFLG = 2 Then
            TreeView1.CollapseAll()
        End If
        Label6.Text = ""
    End Sub

    '特定のファイル名がドラッグされた時だけカーソルがアイコンになる
    Private Sub TreeView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TreeView1.DragEnter
        ' The copy cursor is shown for any file-drop data, whatever the file names; other data
        ' formats get no effect, so DragDrop is not raised for them.
        e.Effect = DragDropEffects.None
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then Return
        e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Adds folder TextX and, depth first, every folder beneath it. addChDir adds the folder node,
    ''' selects it and adds its files, so each recursive call nests under the node added just before
    ''' it; the selection is put back after each child so siblings share one parent.
    ''' </summary>
    Private Sub addDirect(ByVal TextX As String)
        Dim node2 As TreeNode
        Dim tdi2 As System.IO.DirectoryInfo
        Dim afr As System.IO.DirectoryInfo
        Dim MsgX As String

        '途中経過表示
        ToriCnt += 1
        ' ToriCnt is shared with addFileToC and reset on each drop, so the status label is
        ' refreshed once per 150 added items rather than on every item.
        If ToriCnt = 150 Then
            Label6.Text = TextX & "を取り込み中・・・・・"
            Label1.Refresh()
            Me.Update()
            ToriCnt = 0
        End If

        ' ディレクトリをツリーに追加
        addChDir(TextX)
        ' Only subfolders are walked here; the folder's own files were already added by addChDir.
        Dim di As New System.IO.DirectoryInfo(TextX)
        'サブディレクトリの取得
        For Each afr In di.GetDirectories()
            '繰り返し呼び出し
            Try
                '保持しとく
                node2 = TreeView1.SelectedNode
                ' A subfolder with further subfolders recurses. A leaf folder, whose empty
                ' GetDirectories array gives UBound -1, only needs addChDir for itself and its
                ' files.
                tdi2 = afr
                If UBound(tdi2.GetDirectories) >= 0 Then
                    addDirect(tdi2.FullName)
                Else
                    addChDir(tdi2.FullName)

                End If
                '巻き戻し
                TreeView1.SelectedNode = node2
            Catch ex2 As Exception
                ' A failure in one subfolder, for example a folder that cannot be listed, is
                ' reported, and the loop goes on with the next sibling.
                MsgX = tdi2.FullName & "は以下の理由により取り込めませんでした。" & vbLf & ex2.Message
                MsgBox(MsgX, MsgBoxStyle.Exclamation, "確認")
            End Try
        Next
        di = Nothing
        tdi2 = Nothing
    End Sub

    ''' <summary>
    ''' Adds one file node with Tag {"B", path} and its cached icon, plus one child per sheet for
    ''' .xls files when TGet is 1. The node goes under TreeView1.SelectedNode once STFlag is set;
    ''' otherwise it goes to the root and sets STFlag.
    ''' </summary>
    Private Sub addFileToC(ByVal TextX As String)
        Dim i As Integer
        Dim node As New TreeNode
        Dim node2 As TreeNode

        '途中経過表示
        ToriCnt += 1
        If ToriCnt = 150 Then
            Label6.Text = TextX & "を取り込み中・・・・・"
            Label1.Refresh()
            Me.Update()
            ToriCnt = 0
        End If

        ' In folders-only mode no file node is added, even when this is called.
        If TGet = 3 Then Exit Sub

        ' With the filter box checked, a file is kept only if FilterCheck finds an enabled
        ' extension rule for it.
        If CheckBox1.Checked Then
            'フィルタ使用時
            If FilterCheck(TextX) = False Then
                Exit Sub
            End If
        End If
        ' TagX has three slots; only slot 0 (kind) and slot 1 (full path) are filled.
        node.Text = IO.Path.GetFileName(TextX)
        Dim TagX(2) As String
        TagX(0) = "B"
        TagX(1) = TextX
        node.Tag = TagX
        'アイコン取得をサブプロシジャで実行（引き数：ファイルpath、戻り値：Mindex）
        Call GetIcon(TextX)
        node.ImageIndex = Mindex
        node.SelectedImageIndex = Mindex

        ' The extension must be exactly ".xls" as compared here, so .xlsx workbooks get no sheet
        ' children.
        If IO.Path.GetExtension(TextX) = ".xls" And TGet = 1 Then
            Try
                'Excelのシートデータを配列に入れ込む
                Call SheetsGet(TextX)
                'シートを順次ツリーに書き込む処理
                For i = 0 To sheetlist.Items.Count - 1
                    ' Sheet nodes carry kind "C" with the workbook path and image 0, the fixed
                    ' "Sheet" entry; Excelout later appends "#Sheet!A1" to link straight to the
                    ' sheet.
                    node2 = New TreeNode
                    Dim StringX(2) As String
                    StringX(0) = "C"
                    StringX(1) = TextX
                    node2.Tag = StringX
                    node2.Text = sheetlist.Items(i)
                    node2.ImageIndex = 0
                    node2.SelectedImageIndex = 0
                    node.Nodes.Add(node2)
                Next
            Catch exEx As Exception
                ' If the workbook cannot be read, the file node is not added at all, because Exit
                ' Sub leaves before the placement below.
                MsgBox(exEx.Message, MsgBoxStyle.Critical)
                MsgBox("取込み不能なデータがありました" & vbCrLf & TextX & vbCrLf & "を確認して下さい。", _
                        MsgBoxStyle.Exclamation)
                Exit Sub
            End Try

        End If


        Try
            ' When STFlag is set but nothing is selected, the node is added as a root instead of
            ' failing.
            If STFlag = True Then
                If TreeView1.SelectedNode Is Nothing Then
                    'top生成がおかしいときの処理
                    TreeView1.Nodes.Add(node)
                Else
                    TreeView1.SelectedNode.Nodes.Add(node)
                End If
            Else
                TreeView1.Nodes.Add(node)
                STFlag = True
            End If

        Catch ex As Exception
            MsgBox("addtofile" & ex.Message, MsgBoxStyle.Critical)
            ' If adding under the selection throws, the node still ends up at the root.
            TreeView1.Nodes.Add(node)
        End Try

    End Sub
    ''' <summary>
    ''' Adds one folder node with Tag {"A", path} and makes it the selected node so that later
    ''' additions nest under it, then adds the folder's files through addFileToC.
    ''' </summary>
    Private Sub addChDir(ByVal TextX As String)

        Dim tdi As System.IO.DirectoryInfo
        Dim DirName As String
        Dim node As New TreeNode

        Label6.Text = TextX & "を取り込み中・・・・・"
        Label1.Refresh()
        Me.Update()

        tdi = New System.IO.DirectoryInfo(TextX)

        ' For a drive root such as "C:\", GetFileName returns an empty string, so the node shows
        ' the first two characters, "C:".
        DirName = IO.Path.GetFileName(TextX)
        If DirName = "" Then
            node.Text = TextX.Substring(0, 2)
        Else
            node.Text = DirName
        End If
        Dim TagX(2) As String
        TagX(0) = "A"
        TagX(1) = TextX
        node.Tag = TagX
        'アイコン取得をサブプロシジャで実行（引き数：ファイルpath、戻り値：Mindex）
        Call GetIcon(TextX)
        node.ImageIndex = Mindex
        node.SelectedImageIndex = Mindex
        Try

            ' With STFlag set, the folder nests under the current selection; a Nothing selection
            ' throws here, and the catch adds the folder at the root instead.
            If STFlag = True Then
                TreeView1.SelectedNode.Nodes.Add(node)
            Else
                TreeView1.Nodes.Add(node)
                STFlag = True
            End If

        Catch ex As Exception
            MsgBox("addch" & ex.Message, MsgBoxStyle.Critical)
            TreeView1.Nodes.Add(node)
        End Try

        ' Selecting the new node is what makes addFileToC and the caller's later recursion place
        ' children under it; addDirect restores the previous selection afterwards.
        TreeView1.SelectedNode = node

        'フォルダ内のファイルの取得
        Dim afi As System.IO.FileInfo
        ' Files are added before subfolders; because Sorted is on during import, the tree orders
        ' them by text anyway.
        For Each afi In tdi.GetFiles()
            If TGet < 3 Then
                'ファイル
                Call addFileToC(afi.FullName)
            End If

        Next
        tdi = Nothing
        afi = Nothing

    End Sub

    ''' <summary>
    ''' Clears the tree and restores the empty state: the output, clear and search buttons go off,
    ''' and the search panel closes (488 is the closed width that Button4_Click tests). STFlag is
    ''' reset so the next import starts at the root.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        TreeView1.Nodes.Clear()

        Button1.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Me.Width = 488
        Button4.Text = "検索≫≫"

        STFlag = False
        Label1.Text = "←にドラッグして下さい"
        OKF = False
    End Sub

    ''' <summary>
    ''' SaveSetD writes the combo choices back and closes the form; End then stops the process.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Call SaveSetD()
        End
    End Sub


    ''' <summary>
    ''' Lists the sheet names of workbook ExText into sheetlist by opening it read-only through the
    ''' Jet OLE DB provider and reading the table schema. Sheets appear there as table names ending
    ''' in "$" or quoted; other names are skipped.
    ''' </summary>
    Private Sub SheetsGet(ByVal ExText As String)

        Dim cn As ADODB.Connection
        Dim cnRS As ADODB.Recordset
        Dim strSheet As String

        cn = New ADODB.ConnectionClass
        cnRS = New ADODB.RecordsetClass
        sheetlist.Items.Clear()

        cn.Mode = ConnectModeEnum.adModeRead
        cn.Open("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ExText _
        & ";Extended Properties=Excel 8.0;", "", "", -1)
        cnRS = cn.OpenSchema(ADODB.SchemaEnum.adSchemaTables)
        Do While Not cnRS.EOF

            strSheet = cnRS.Fields("TABLE_NAME").Value
            ' Quotes are trimmed before the dollar sign, so "'My Sheet$'" becomes "My Sheet$" and
            ' then "My Sheet".
            If strSheet.EndsWith("$") Or strSheet.EndsWith("'") Then
                strSheet = strSheet.Trim("'"c)
                strSheet = strSheet.Trim("$"c)
                sheetlist.Items.Add(strSheet)
            End If
            cnRS.MoveNext()
        Loop
        cnRS.Close()
        cnRS = Nothing
        Call MRComObject(cnRS)
        cn.Close()
        cn = Nothing
        Call MRComObject(cn)

    End Sub

    ''' <summary>
    ''' Exports the whole tree. It expands every node, walks the nodes in display order with
    ''' NextVisibleNode and fills Strs: row 0 is the header, row p is the p-th node, columns 0 to
    ''' MDx-1 hold the indented tree drawing and node text, and columns from MDx+1 on hold the
    ''' chosen file attributes. Winfo keeps, per row, the depth, disk path, kind and tree path that
    ''' the Excel links need.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim i As Integer
        Dim j As Integer 'No使用時
        Dim p As Integer

        Dim DPstr As String
        Dim ii As Integer
        Dim kk As Integer
        Dim xx As Integer
        Dim ijx As Integer
        Dim ijy As Integer
        Dim Strs(,) As Object
        Dim Winfo(,) As String
        Dim wk As Integer
        Dim Wkx As Integer
        Dim PathX As String
        Dim MDx As Integer
        Dim NodeCnt As Integer

        If TreeView1.Nodes.Count = 0 Then
            Exit Sub
        End If

        ' An unselected ComboBox2 gives 0, which leaves through Case Else without writing
        ' anything.
        TOut = ComboBox2.SelectedIndex + 1
        Select Case TOut
            Case 1
                Filstr = "ＣＳＶ（カンマ区切り）(*.csv)|*.csv"
            Case 2
                Filstr = "テキストファイル(*.txt)|*.txt"
            Case 3
                Filstr = "Webページ(*.htm)|*.htm"
            Case 4, 5, 6
                Filstr = "Excelファイル(*.xls)|*.xls"
            Case 7
                Filstr = ""
            Case Else
                Exit Sub
        End Select

        ' Mode 7 needs a target folder instead of a file; either dialog returns an empty string on
        ' cancel.
        If TOut = 7 Then
            '出力先フォルダ選択
            PathX = FolderSelectRTN()
        Else
            PathX = FileSelectRTN(Filstr)
        End If

        If PathX = "" Then
            '中止
            Label1.Text = "保存を中止しました"
            Exit Sub
        End If
        Label1.Text = "保存中．．．"
        Label1.Refresh()
        Call Thread.Sleep(200)
        Me.Update()

        Dim node As TreeNode

        ' Both arrays get one row more than the node count, for the header in row 0. Strs has 26
        ' columns, matching the A:Z range that Excelout writes, so tree depth plus attribute
        ' columns must fit in columns 0 to 25.
        ReDim Strs(TreeView1.GetNodeCount(True), 25)
        ReDim Winfo(TreeView1.GetNodeCount(True), 3)

        Dim sw As System.IO.StreamWriter

        p = 1

        TreeView1.BeginUpdate()
        TreeView1.CollapseAll()

        '先頭のノードを探す処理
        node = TreeView1.TopNode
        ' After CollapseAll, walking PrevNode from TopNode back to the first sibling leaves the
        ' first root node selected; the passes below start there.
        Do Until node Is Nothing
            TreeView1.SelectedNode = node

            node = TreeView1.SelectedNode.PrevNode

        Loop

        WorkNode = TreeView1.SelectedNode
        node = TreeView1.SelectedNode
        TreeView1.ExpandAll()
        node.ExpandAll()
        WorkNode.ExpandAll()

        '最大のフォルダ深さをカウントする処理
        MDx = 0
        ' Depth is the number of backslashes in FullPath plus one; for root "Docs" with child
        ' folder "Sub" holding "a.txt", FullPath "Docs\Sub\a.txt" gives depth 3. MDx becomes the
        ' deepest level found.
        Do
            WorkNode = WorkNode.NextVisibleNode
            If WorkNode Is Nothing Then Exit Do
            wk = WorkNode.FullPath.Length
            xx = 1
            For Wkx = 1 To wk
                If Mid(WorkNode.FullPath, Wkx, 1) = "\" Then xx += 1
            Next
            If xx > MDx Then MDx = xx
        Loop
        ' DPstr is the vertical-line cell that continues an ancestor's branch past the rows
        ' belonging to its earlier children's subtrees.
        DPstr = "　　│　　"

        Dim TextParts() As String

        Dim TagX As String()
        Dim FIS As System.IO.FileInfo
        Dim strZ As String

        ' ijx counts the attribute columns: size comes first when enabled, then the date and kind
        ' columns in the order listed in Komoku, each only if its switch is on. Each header
        ' caption goes at MDx+ijx.
        ijx = 0
        Strs(0, 0) = "ファイル名称"
        If TSize = True Then
            ijx += 1
            If tani = 0 Then
                Strs(0, MDx + ijx) = "サイズ（バイト）"
            Else
                Strs(0, MDx + ijx) = "サイズ"
            End If
        End If
        For kk = 0 To UBound(Komoku)
            Select Case Komoku(kk)
                Case "作成日時"
                    If TMdate = True Then
                        ijx += 1
                        Strs(0, MDx + ijx) = "作成日付"
                    End If
                Case "更新日時"
                    If TKdate = True Then
                        ijx += 1
                        Strs(0, MDx + ijx) = "最終更新日付"
                    End If
                Case "アクセス日時"
                    If TMaker = True Then
                        ijx += 1
                        Strs(0, MDx + ijx) = "アクセス日時"
                    End If
                Case "種類（拡張子）"
                    If TKind Then
                        ijx += 1
                        Strs(0, MDx + ijx) = "種類"
                    End If
            End Select
        Next

        ' Main pass over every node in display order, writing one row p per node.
        Do
            wk = node.FullPath.Length
            xx = 1
            For Wkx = 1 To wk
                If Mid(node.FullPath, Wkx, 1) = "\" Then xx += 1
            Next

            TagX = CType(node.Tag, String())
            'ファイル項目追加
            If TagX(0) = "B" Then
                ' Attribute cells are filled only for file nodes ("B"); folders, sheets and
                ' hand-added nodes leave them empty. The column order repeats the header logic
                ' above, so both must change together.
                FIS = New IO.FileInfo(TagX(1))
                ijy = 0
                If TSize = True Then
                    ijy += 1
                    strZ = ""
                    Select Case tani
                        Case 0
                            strZ = FIS.Length
                        Case 1
                            strZ = fGetFormatByteSize(FIS.Length)
                    End Select
                    Strs(p, MDx + ijy) = strZ

                End If
                For kk = 0 To UBound(Komoku)
                    Select Case Komoku(kk)
                        Case "作成日時"
                            If TMdate = True Then
                                ijy += 1
                                Strs(p, MDx + ijy) = FIS.CreationTime
                            End If
                        Case "更新日時"
                            If TKdate = True Then
                                ijy += 1
                                Strs(p, MDx + ijy) = FIS.LastWriteTime
                            End If
                        Case "アクセス日時"
                            If TMaker = True Then
                                ijy += 1
                                Strs(p, MDx + ijy) = FIS.LastAccessTime
                            End If
                        Case "種類（拡張子）"
                            If TKind Then
                                ijy += 1
                                Strs(p, MDx + ijy) = FIS.Extension.Replace(".", "")
                            End If
                    End Select
                Next
            End If
            ' In copy mode, each folder node becomes a directory under the chosen folder, named by
            ' its tree path: root "Docs" with child "Sub" under D:\Out gives D:\Out\Docs\Sub, and
            ' missing parents are created on the way.
            If TOut = 7 And TagX(0) = "A" Then
                'フォルダを作成する（コピー用）
                System.IO.Directory.CreateDirectory(PathX & "\" & node.FullPath)
            End If
            ' For CSV, a node text containing a comma is wrapped in double quotes so it stays one
            ' field.
            TextParts = node.Text.Split(",")
            If UBound(TextParts) > 0 And TOut = 1 Then
                Strs(p, xx - 1) = """" & node.Text & """"
            Else
                Strs(p, xx - 1) = node.Text
            End If

            ' Winfo(p, 0) holds the depth, which is also the 1-based column of the node text that
            ' Excelout turns into a link.
            Winfo(p, 0) = xx
            Winfo(p, 1) = TagX(1)
            Winfo(p, 2) = TagX(0)

            Winfo(p, 3) = node.FullPath

            ' Below the root level, the cell left of the text gets a branch glyph: a corner for
            ' the last child of its parent, a tee otherwise.
            If xx > 1 Then

                wk = node.Parent.GetNodeCount(False)
                If wk = node.Index + 1 Then
                    Strs(p, xx - 2) = "　　└──"
                Else
                    Strs(p, xx - 2) = "　　├──"
                End If


                ' Columns further left copy the branch state from the row above: a tee or a
                ' vertical line there continues as a vertical line, and anything else becomes
                ' blank. Because rows follow display order, an ancestor's line keeps running until
                ' its last child is drawn with the corner.
                If xx > 2 Then

                    For ii = xx - 3 To 0 Step -1

                        If Strs(p - 1, ii) = "　　├──" Then
                            Strs(p, ii) = DPstr
                        ElseIf Strs(p - 1, ii) = DPstr Then
                            Strs(p, ii) = DPstr
                        Else
                            Strs(p, ii) = "　　　　　"
                        End If

                    Next

                End If

            End If

            ' NextVisibleNode walks the expanded tree depth first; Nothing after the last node
            ' ends the pass, leaving p equal to the number of node rows.
            Try
                node = node.NextVisibleNode
                If node Is Nothing Then Exit Do
            Catch ex As Exception
                Exit Do
            End Try
            p += 1

        Loop

        'コピーの場合はここで完了
        If TOut <> 7 Then
            ' Excelout gets the total column count, MDx + ijx, rather than the tree depth alone.
            If TOut >= 4 And TOut <= 6 Then
                'エクセルの場合
                Excelout(Strs, TOut, PathX, Winfo, MDx + ijx)

            Else

                ' Code page 932 is Shift_JIS; an existing file at PathX is overwritten, not
                ' appended to.
                sw = New System.IO.StreamWriter(PathX, False, System.Text.Encoding.GetEncoding(932))

                'カウントの取得
                NodeCnt = TreeView1.GetNodeCount(True)

                Dim StrX As String

                Select Case TOut
                    Case 1 'csvの場合

                        ' CSV writes the header and every node row as MDx + ijx + 1
                        ' comma-separated fields; empty cells become empty fields.
                        MDx = MDx + ijx

                        j = 0

                        For i = 0 To NodeCnt
                            StrX = ""
                            j = 0
                            For j = 0 To MDx
                                If j = 0 Then
                                    StrX &= CStr(Strs(i, j))
                                Else
                                    StrX = StrX & "," & CStr(Strs(i, j))
                                End If
                            Next

                            sw.WriteLine(StrX)


                        Next
                    Case 2 'テキストの場合
                        ' Text output joins the tree cells with no separator, so the indentation
                        ' glyphs form the picture, then appends attribute cells, each preceded by
                        ' four ideographic spaces.
                        For i = 0 To NodeCnt
                            StrX = ""
                            j = 0
                            For j = 0 To MDx
                                StrX &= CStr(Strs(i, j))
                            Next
                            j = 0
                            For j = 1 To ijx + 1
                                StrX &= "　　　　" & CStr(Strs(i, MDx + j))
                            Next

                            sw.WriteLine(StrX)
                        Next

                    Case 3
                        'Htmlの場合
                        Dim strI As String
                        Dim strR As String
                        strI = "<HTML>"
                        sw.WriteLine(strI)
                        strI = "<HEAD>"
                        sw.WriteLine(strI)
                        strI = "<TITLE></TITLE>"
                        sw.WriteLine(strI)
                        strI = "</HEAD>"
                        sw.WriteLine(strI)
                        strI = "<BODY><TABLE BORDER>"
                        sw.WriteLine(strI)

                        ' HTML puts the whole tree drawing of a row in one cell and each attribute
                        ' in its own cell; node cells are HTML-encoded, header captions are not.
                        strI = "<TR><TD>ファイル名</TD>"
                        sw.WriteLine(strI)

                        For j = 0 To ijx

                            strZ = ""
                            strZ &= "<TD>" & CStr(Strs(0, MDx + j + 1)) & "</TD>"
                            sw.WriteLine(strZ)
                        Next
                        strI = "</TR>"
                        sw.WriteLine(strI)
                        For i = 1 To NodeCnt
                            strR = "<TR><TD>"
                            j = 0
                            For j = 0 To MDx
                                strR &= System.Web.HttpUtility.HtmlEncode(CStr(Strs(i, j)))
                            Next
                            strR &= "</TD>"

                            j = 0
                            For j = 0 To ijx
                                strR &= "<TD>" & System.Web.HttpUtility.HtmlEncode(CStr(Strs(i, MDx + j + 1))) & "</TD>"
                            Next

                            strR &= "</TR>"
                            sw.WriteLine(strR)
                        Next
                        sw.WriteLine(strI)
                        strI = "</TABLE></BODY>"
                        sw.WriteLine(strI)
                        strI = "</HTML>"
                        sw.WriteLine(strI)

                End Select

                sw.Close()

            End If
        End If

        TreeView1.EndUpdate()

        Label1.Text = "作成完了"

        ' Offers to open the written file with its associated program; copy mode has no single
        ' file to open.
        If TOut <> 7 Then
            If MsgBox("作成したファイルを起動しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                System.Diagnostics.Process.Start(PathX)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Asks for the output file and returns its path, or an empty string on cancel, which
    ''' Button1_Click treats as abort; Fil is the single filter entry for the chosen output kind.
    ''' </summary>
    Private Function FileSelectRTN(ByVal Fil As String) As String

        Dim sfd As New SaveFileDialog()
        '書き込み用ファイル選択

        '初期値の指定
        sfd.FileName = "ツリーリスト"
        sfd.InitialDirectory = "C:\"
        'ファイル型の設定
        sfd.Filter = Fil
        sfd.FilterIndex = 0

        'タイトルの設定
        sfd.Title = "保存先の選択"
        'ダイアログボックスを閉じる前に現在のディレクトリを復元するようにする
        sfd.RestoreDirectory = True
        'ファイルが存在しないときに警告を表示しない
        sfd.CheckFileExists = False
        'パスが存在しないときに警告を表示する
        sfd.CheckPathExists = True

        If sfd.ShowDialog() = DialogResult.OK Then
            Return sfd.FileName
        End If
        Return ""


    End Function

    '初回起動時にReadMeを表示する
    Private Sub ReadMeKidou(ByVal AppDir As String)
        ' Opens ReadMe.rtf with its associated program, then creates the empty FUP marker that
        ' Form1_Load checks, so later starts skip this as long as the marker file remains.
        MsgBox("初回のみReadMeを起動します。注意事項をご確認ください。", MsgBoxStyle.Information)
        Process.Start(AppDir & "\ReadMe.rtf")
        Dim sw As New System.IO.StreamWriter(AppDir & "\FUP", False, System.Text.Encoding.GetEncoding(932))
        sw.Close()
    End Sub


#End Region

#Region "シート取込編集"
    ''' <summary>
    ''' Must be set before the form loads, because Form1_Load reads Para to decide on a direct
    ''' import.
    ''' </summary>
    Public Property ParaIs() As Boolean
        Get
            Return Para
        End Get
        Set(ByVal Value As Boolean)
            Para = Value
        End Set
    End Property

    ''' <summary>
    ''' Paths imported at startup when ParaIs is true; Torikomi takes UBound of this array, so it
    ''' must be assigned in that case.
    ''' </summary>
    Public Property ParaStr() As String()
        Get
            Return StrArgs
        End Get
        Set(ByVal Value As String())
            StrArgs = Value
        End Set
    End Property

    '追加
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Inserts a hand-added node (kind "D", empty path, image 1) just before the selected node
        ' among its siblings. A root-level selection has no Parent, so that call throws and the
        ' node goes into the root collection at the same index.
        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        Dim node As New TreeNode
        Dim pos As Integer
        pos = TreeView1.SelectedNode.Index
        node.Text = "新規ノード"
        Dim TagX(2) As String
        TagX(0) = "D"
        TagX(1) = ""
        node.Tag = TagX
        node.ImageIndex = 1
        node.SelectedImageIndex = 1

        TreeView1.BeginUpdate()
        Try
            TreeView1.SelectedNode.Parent.Nodes.Insert(pos, node)
        Catch ex As Exception
            TreeView1.Nodes.Insert(pos, node)
        End Try

        TreeView1.SelectedNode = node

        TreeView1.EndUpdate()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        Dim node As New TreeNode
        Dim pos As Integer
        ' Same as MenuItem2_Click, but the new node goes just after the selected one, at index +
        ' 1.
        pos = TreeView1.SelectedNode.Index + 1
        node.Text = "新規ノード"
        Dim TagX(2) As String
        TagX(0) = "D"
        TagX(1) = ""
        node.Tag = TagX
        node.ImageIndex = 1
        node.SelectedImageIndex = 1

        TreeView1.BeginUpdate()
        Try
            TreeView1.SelectedNode.Parent.Nodes.Insert(pos, node)
        Catch ex As Exception
            TreeView1.Nodes.Insert(pos, node)
        End Try

        TreeView1.SelectedNode = node

        TreeView1.EndUpdate()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        Dim node As New TreeNode
        Dim pos As Integer
        pos = TreeView1.SelectedNode.Index + 1
        node.Text = "新規ノード"
        Dim TagX(2) As String
        TagX(0) = "D"
        TagX(1) = ""
        node.Tag = TagX
        node.ImageIndex = 1
        node.SelectedImageIndex = 1

        TreeView1.BeginUpdate()
        Try
            ' The new node becomes the last child of the selected node.
            TreeView1.SelectedNode.Nodes.Add(node)
        Catch ex As Exception
        End Try

        TreeView1.SelectedNode = node

        TreeView1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Moves MoveNode to just before the selected node by inserting a clone there, subtree
    ''' included, and letting IdouEnd remove the original.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        Try
            '連続する移動への対応
            If TreeView1.SelectedNode.Parent.Text = MoveNode.Text Then Exit Sub
            ' The guards compare by Text: a target whose parent or grandparent has MoveNode's
            ' text, or whose path lies inside MoveNode's subtree, is refused. For a root-level
            ' target, Parent is Nothing, so the first test throws and the empty catch goes on to
            ' the move.
            If TreeView1.SelectedNode.Parent.Parent.Text = MoveNode.Text Then Exit Sub
            If TreeView1.SelectedNode.FullPath.StartsWith(MoveNode.FullPath & TreeView1.PathSeparator) Then Exit Sub
        Catch ex As Exception

        End Try

        Dim pos As Integer
        pos = TreeView1.SelectedNode.Index

        '処理しないケース
        If TreeView1.SelectedNode.Text = MoveNode.Text Then Exit Sub

        TreeView1.BeginUpdate()
        ' The clone takes the selected node's index, pushing the target down one place; at root
        ' level, the insert into Parent throws and the root collection is used instead.
        Try
            'ノードの移動
            TreeView1.SelectedNode.Parent.Nodes.Insert(pos, MoveNode.Clone)

        Catch ex As Exception
            TreeView1.Nodes.Insert(pos, MoveNode.Clone)
        End Try

        ' Recorded before the original is removed, so IdouEnd can select a node next to the new
        ' position.
        WorkNode = TreeView1.SelectedNode.PrevVisibleNode
        IdouEnd()

        TreeView1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Finishes a move: selects and removes the original MoveNode, selects WorkNode, and re-enables
    ''' the menus, buttons and dropping that MenuItem6_Click turned off.
    ''' </summary>
    Private Sub IdouEnd()
        TreeView1.SelectedNode = MoveNode
        TreeView1.SelectedNode.Remove()

        TreeView1.SelectedNode = WorkNode

        MenuItem1.Enabled = True
        MenuItem5.Enabled = True
        MenuItem6.Enabled = True
        MenuItem7.Enabled = False
        MenuItem10.Enabled = True

        Button1.Enabled = True
        Button3.Enabled = True
        Button4.Enabled = True
        TreeView1.AllowDrop = True
    End Sub

    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        Try
            '連続する移動への対応
            If TreeView1.SelectedNode.Parent.Text = MoveNode.Text Then Exit Sub
            If TreeView1.SelectedNode.Parent.Parent.Text = MoveNode.Text Then Exit Sub
            If TreeView1.SelectedNode.FullPath.StartsWith(MoveNode.FullPath & TreeView1.PathSeparator) Then Exit Sub
        Catch ex As Exception
        End Try

        Dim pos As Integer

        '処理しないケース
        If TreeView1.SelectedNode.Text = MoveNode.Text Then Exit Sub

        ' Insertion index after the target, so the clone follows the selected node.
        pos = TreeView1.SelectedNode.Index + 1

        TreeView1.BeginUpdate()
        WorkNode = MoveNode.Clone
        Try
            TreeView1.SelectedNode.Parent.Nodes.Insert(pos, MoveNode.Clone)
        Catch ex As Exception
            TreeView1.Nodes.Insert(pos, MoveNode.Clone)
        End Try

        ' When the target shows no children, its next visible node is now the clone; that node is
        ' selected once the original is gone.
        WorkNode = TreeView1.SelectedNode.NextVisibleNode
        IdouEnd()

        TreeView1.EndUpdate()
    End Sub


    ''' <summary>
    ''' Deletes the selected node and its subtree after an OK/Cancel prompt whose wording depends on
    ''' whether the node has children.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        TreeView1.BeginUpdate()

        ' ExpandAll shows the items that go with the node. A node without children gets the
        ' simpler message.
        TreeView1.SelectedNode.ExpandAll()
        If TreeView1.SelectedNode.Nodes.Count = 0 Then
            If MsgBox("『" & TreeView1.SelectedNode.Text & "』を削除します。", MsgBoxStyle.OkCancel, "確認") = MsgBoxResult.Ok Then
                TreeView1.SelectedNode.Remove()
            End If
        Else
            If MsgBox("『" & TreeView1.SelectedNode.Text & "』以下の項目も削除されます", MsgBoxStyle.OkCancel, "確認") = MsgBoxResult.Ok Then
                TreeView1.SelectedNode.Remove()
            End If
        End If

        ' An empty tree makes TopNode Nothing, so reading its Text throws; the catch handles the
        ' empty-tree case and switches the tree menus off.
        Try

            Dim checknode As String
            checknode = TreeView1.TopNode.Text
        Catch ex As Exception
            MenuItem1.Enabled = False
            MenuItem5.Enabled = False
            MenuItem6.Enabled = False
            MenuItem7.Enabled = False
            MenuItem10.Enabled = False
            TreeView1.AllowDrop = True
        End Try

        TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Starts a two-step move. This handler only records MoveNode by reference and locks the other
    ''' commands; the move happens when MenuItem8 or MenuItem9 is chosen on the target, and IdouEnd
    ''' unlocks everything.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click

        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        If MsgBox("移動先を選択し、【右クリック→ここに移動】を実行して下さい", MsgBoxStyle.OkCancel, "『" & TreeView1.SelectedNode.Text & "』を移動させます") = MsgBoxResult.Ok Then


            MenuItem1.Enabled = False
            MenuItem5.Enabled = False
            MenuItem6.Enabled = False
            MenuItem7.Enabled = True


            Button1.Enabled = False
            Button3.Enabled = False
            Button4.Enabled = False
            MenuItem10.Enabled = False
            TreeView1.AllowDrop = False


            MoveNode = TreeView1.SelectedNode
        End If

    End Sub

#End Region

#Region "検索"
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '検索ボタン
        If Me.Width = 488 Then
            ' The form widens from 488 to 720 pixels to show the search panel and narrows back to
            ' hide it; Button3_Click also uses 488 as the closed width.
            Me.Width = 720
            Button4.Text = "≪≪検索画面を閉じる"
            Label2.Text = "条件を複数指定する場合は空白で区切って下さい"
        Else
            Me.Width = 488
            Button4.Text = "検索≫≫"
        End If

    End Sub

    ''' <summary>
    ''' Matches node texts against the space-separated keywords and lists the hits in ListBox1, with
    ''' their paths at the same index in KList.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '検索開始

        Dim j As Integer
        Dim i As Integer
        Dim hitcnt As Integer
        Dim topnode As TreeNode
        Dim KeyArgs() As String
        Dim workpos As TreeNode
        Dim Separators(2) As Char

        If TextBox1.Text = "" Then Exit Sub

        ' Keywords are split on the ASCII space and the ideographic space U+3000; two separators
        ' in a row give an empty keyword, and an empty pattern matches every node.
        Separators(0) = " "c
        Separators(1) = ChrW(&H3000)
        KeyArgs = TextBox1.Text.Split(Separators)

        i = UBound(KeyArgs)

        hitcnt = 0
        TreeView1.BeginUpdate()
        'ノードの位置を退避
        workpos = TreeView1.SelectedNode

        ' Collapsing, selecting the first root and expanding everything lets NextVisibleNode reach
        ' every node in display order; the earlier selection is restored at the end.
        TreeView1.CollapseAll()
        '一番上のノードに戻す
        topnode = If(TreeView1.Nodes.Count > 0, TreeView1.Nodes(0), Nothing)
        TreeView1.SelectedNode = topnode
        TreeView1.ExpandAll()

        'リスト初期化
        ListBox1.Items.Clear()
        KList.Items.Clear()
        Try
            Do While 0 = 0

                Dim TagX As String()
                TagX = CType(TreeView1.SelectedNode.Tag, String())
                ' Nodes added by hand ("D") are not searched.
                If TagX(0) <> "D" Then
                    'ファイルシート以外を検索抽出
                    For j = 0 To i
                        Dim HitS As String

                        HitS = TreeView1.SelectedNode.Text
                        ' With CheckBox2 checked, both the text and the keyword are lower-cased,
                        ' making the match case-insensitive.
                        If CheckBox2.Checked = True Then
                            HitS = HitS.ToLower
                            KeyArgs(j) = KeyArgs(j).ToLower
                        End If

                        ' Keywords are regular expressions, so "." matches any character, and an
                        ' invalid pattern such as "(" throws, ending the search at the outer
                        ' catch. A node is listed once, on its first matching keyword.
                        If System.Text.RegularExpressions.Regex.IsMatch(HitS, KeyArgs(j)) Then
                            ListBox1.Items.Add(TreeView1.SelectedNode.Text)
                            KList.Items.Add(TagX(1))
                            hitcnt += 1
                            Exit For
                        End If
                    Next
                End If
                Try
                    topnode = TreeView1.SelectedNode.NextVisibleNode
                    If topnode Is Nothing Then
                        Exit Do
                    End If

                    TreeView1.SelectedNode = topnode
                Catch ex As Exception
                    Exit Do

                End Try
            Loop

        Catch ex2 As Exception
            ' An empty tree also lands here, because SelectedNode is Nothing when its Tag is read.
            MsgBox("検索できない文字列があります。" & vbCrLf & "条件を変更して下さい。", MsgBoxStyle.Exclamation, Nothing)
        End Try

        TreeView1.EndUpdate()
        If hitcnt > 0 Then

            Label2.Text = vbCrLf & "検索結果　　" & CStr(hitcnt) & "件見つかりました"

        Else
            Label2.Text = vbCrLf & "検索結果　　見つかりませんでした"
        End If

        Label3.Text = ""

        TreeView1.SelectedNode = workpos

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        'リセット
        TextBox1.Text = ""
        Label3.Text = ""
        Label2.Text = "条件を複数指定する場合は空白で区切って下さい"
        ListBox1.Items.Clear()
        KList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Opens the path stored for the selected search hit; KList is moved to the same index first
    ''' because the two lists run in parallel. For a sheet hit, this is the workbook path.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        '起動

        Dim kidou As String
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        KList.SelectedIndex = ListBox1.SelectedIndex
        kidou = CStr(KList.SelectedItem)
        Try

            System.Diagnostics.Process.Start(kidou)
        Catch exi As Exception
            MsgBox("起動出来ないデータです。", MsgBoxStyle.Exclamation, Nothing)
        End Try


    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        'ListBox1の選択行が変わったときの処理
        'KListを同ラインにセットする

        KList.SelectedIndex = ListBox1.SelectedIndex
        Label3.Text = "パス： " & KList.SelectedItem
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        '右クリックでの起動

        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

        Dim kidou As String
        Dim TagX As String()
        ' Opens the selected node's path with its associated program: a folder, a file, or, for a
        ' sheet node, its workbook. Hand-added nodes have an empty path, so Process.Start fails
        ' and the message is shown.
        TagX = CType(TreeView1.SelectedNode.Tag, String())
        kidou = TagX(1)

        Try
            System.Diagnostics.Process.Start(kidou)
        Catch exi As Exception
            MsgBox("起動出来ないデータです。", MsgBoxStyle.Exclamation, Nothing)
        End Try

    End Sub

#End Region

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'エラー対策をしていないので注意！
        Dim hp1 As String
        hp1 = Application.ExecutablePath
        hp1 = Path.GetDirectoryName(hp1) & "\help\index.html"
        Call Process.Start(hp1)
    End Sub

    ''' <summary>
    ''' Shell call that returns an icon handle for the file at lpIconPath, which is passed as an
    ''' ANSI string.
    ''' </summary>
    <DllImport("shell32.dll", EntryPoint:="ExtractAssociatedIcon")> _
    Private Shared Function ExtractAssociatedIcon(ByVal hInst As IntPtr, _
                                                  <MarshalAs(UnmanagedType.LPStr)> ByVal lpIconPath As String, _
                                                  ByRef lpiIcon As Integer) As IntPtr
    End Function

    ''' <summary>
    ''' Sets Mindex to the image index for TextX, reusing a cached icon when its key is already in
    ''' ExsData.Extens. The key is "Drive" for a drive root like "C:\", the file name for .EXE
    ''' files, the upper-cased extension for other existing files, and "Folder" for anything that is
    ''' not an existing file.
    ''' </summary>
    Private Sub GetIcon(ByVal TextX As String)
        'ファイルアイコンを獲得する

        Dim szExt As String
        Dim szFname As String

        szExt = IO.Path.GetExtension(TextX)
        szExt = szExt.ToUpper
        szFname = IO.Path.GetFileName(TextX)
        'ドライブ文字列の場合
        If TextX.Length = 3 Then
            If TextX.Substring(1) = ":\" Then
                Mindex = ExChk("Drive")
            Else
                'パス
                If IO.File.Exists(TextX) Then
                    'ファイル
                    If szExt = ".EXE" Then
                        'Exeの場合
                        Mindex = ExChk(szFname)
                    Else
                        Mindex = ExChk(szExt)
                    End If
                Else
                    Mindex = ExChk("Folder")
                End If
            End If
            'ファイルパスの場合
        Else
            'パス
            If IO.File.Exists(TextX) Then
                'ファイル
                If szExt = ".EXE" Then
                    'Exeの場合
                    Mindex = ExChk(szFname)
                Else
                    Mindex = ExChk(szExt)
                End If
            Else
                Mindex = ExChk("Folder")
            End If
        End If
        ' A hit returns at once; on a miss (0), the icon is extracted, appended to both image
        ' lists, and its key is stored under the new index.
        If Mindex > 0 Then Exit Sub
        Dim h As IntPtr
        Dim hIcon As IntPtr
        Dim iconIndex As Integer
        'アプリケーションのイメージがロードされているモジュール（DLLなど）
        'の番号を取得する
        h = GetHINSTANCE( _
            System.Reflection.Assembly.GetExecutingAssembly.GetModules()(0))
        'ShellAPIを使用し、関連付けられているアイコンの取得
        hIcon = ExtractAssociatedIcon(h, TextX, iconIndex)
        Dim ico As System.Drawing.Icon = System.Drawing.Icon.FromHandle(hIcon)
        ImageList1.Images.Add(ico)
        ImageList2.Images.Add(ico)
        ' Mindex comes from ImageList1's count, while ExChk returns a table row number, so the two
        ' agree only while ImageList1 and ExsData.Extens grow in step; with four rows and four
        ' images, a new ".TXT" icon becomes image 4 and row 4.
        Mindex = ImageList1.Images.Count - 1

        'ExtensTableに拡張子とExtens格納
        If TextX.Length = 3 Then
            ' The key is chosen again exactly as above; the two decision trees must stay
            ' identical, or later lookups miss and add duplicate icons.
            If TextX.Substring(1) = ":\" Then
                ExsData.Extens.AddExtensRow("Drive", Mindex)
            Else
                'パス
                If IO.File.Exists(TextX) Then
                    'ファイル
                    If szExt = ".EXE" Then
                        'Exeの場合
                        ExsData.Extens.AddExtensRow(szFname, Mindex)
                    Else
                        ExsData.Extens.AddExtensRow(szExt, Mindex)
                    End If
                Else
                    ExsData.Extens.AddExtensRow("Folder", Mindex)
                End If
            End If
            'ファイルパスの場合
        Else
            'パス
            If IO.File.Exists(TextX) Then
                'ファイル
                If szExt = ".EXE" Then
                    'Exeの場合
                    ExsData.Extens.AddExtensRow(szFname, Mindex)
                Else
                    ExsData.Extens.AddExtensRow(szExt, Mindex)
                End If
            Else
                ExsData.Extens.AddExtensRow("Folder", Mindex)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Returns the row index of Estr in ExsData.Extens, which GetIcon uses as an image index; an
    ''' empty table or no match returns 0. With rows Sheet, Node, Folder and .TXT, ExChk(".TXT")
    ''' returns 3.
    ''' </summary>
    Private Function ExChk(ByVal Estr As String) As Integer
        '拡張子チェック
        If ExsData.Extens.Count = 0 Then Return 0
        Dim exRn As Integer
        exRn = 0
        For exRn = 0 To ExsData.Extens.Count - 1
            If ExsData.Extens(exRn).exname = Estr Then
                Return exRn
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Loads settings from Sets.xml beside the executable. The first inis row supplies the import
    ''' and output modes, the attribute switches, the size format, the filter checkbox and the
    ''' column order, and Filters.xml is then read into Filters. A missing Sets.xml shows a message
    ''' and keeps the current values.
    ''' </summary>
    Private Sub XmlGet()
        Try
            'sets.xmlの読み込み
            Dim Str_Path As String
            Str_Path = Application.ExecutablePath
            Str_Path = Path.GetDirectoryName(Str_Path) & "\"

            Dim CDats As New Sets
            Try
                CDats.ReadXml(Str_Path & "Sets.xml")
                CDats.GetXml()

            Catch ex As Exception
                MsgBox("設定ファイルが見つかりません", MsgBoxStyle.Critical, Nothing)
                Exit Sub
            End Try


            ' Only the first inis row is used; an empty table throws and ends at the outer catch.
            TGet = CDats.inis(0).TGet
            TOut = CDats.inis(0).TOut
            TSize = CDats.inis(0).TSize
            TMdate = CDats.inis(0).Mdate
            TKdate = CDats.inis(0).Kdate
            TMaker = CDats.inis(0).Maker
            TKind = CDats.inis(0).Kind
            tani = CDats.inis(0).Tani
            CheckBox1.Checked = CDats.inis(0).Filter

            Komoku = CDats.inis(0).Narabi.Split(",")


            ' A TGet or TOut of 0 clears the selection; values beyond the list lengths make
            ' SelectedIndex throw, and the outer catch then skips loading Filters.xml.
            ComboBox1.SelectedIndex = TGet - 1
            ComboBox2.SelectedIndex = TOut - 1
            ' The setters above already raise the SelectedIndexChanged handlers; these copies are
            ' what SaveSetD writes back.
            TGETK = TGet
            TOUTK = TOut

            CDats.Dispose()

            Filters.ReadXml(Str_Path & "Filters.xml")

            Filters.GetXml()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "警告")
        End Try
    End Sub

#Region "環境設定ダイアログ分"

    ''' <summary>
    ''' Shows the settings dialog modally, then reloads the settings from disk with XmlGet.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Dim Setf As New Setting
        Setf.ShowDialog(Me)
        Setf.Dispose()
        '設定の再読み込み
        Call XmlGet()
    End Sub

#End Region

#Region "フォルダ展開縮小"

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        '［－］でフォルダの表示を閉じる
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        If TreeView1.GetNodeCount(True) = 0 Then Exit Sub
        TreeView1.SelectedNode.Collapse()

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        '［＋］でフォルダの表示を全て開く
        If TreeView1.SelectedNode Is Nothing Then Exit Sub
        If TreeView1.GetNodeCount(True) = 0 Then Exit Sub
        TreeView1.SelectedNode.ExpandAll()

    End Sub
#End Region

#Region "取込構造の切込選択設定"
    Private Sub ContextMenu1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenu1.Popup
        'メニュー表示前の処理
        If TreeView1.SelectedNode Is Nothing Then
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Mode 1: the dropped items go under the currently selected node.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem11.Click

        '選択フォルダ化取込フラグセット
        ToriFLG = 1


        Call ToriSet()

    End Sub

    ''' <summary>
    ''' Mode 2: each dropped item becomes a new root entry.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        '新規一覧追加モードフラグセット
        ToriFLG = 2

        Call ToriSet()

    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        'キャンセル処理

    End Sub

    ''' <summary>
    ''' Runs the pending import of DropNames with the mode left in ToriFLG. TGet is read from
    ''' ComboBox1 at this moment, so the combo's current choice, not the loaded setting, decides the
    ''' depth; dropping stays off until Torikomi returns.
    ''' </summary>
    Private Sub ToriSet()
        Label1.Text = "取り込み中・・・・・" & vbCrLf & "しばらくお待ち下さい・・・・・"
        Label1.Refresh()
        Me.Update()

        TGet = ComboBox1.SelectedIndex + 1

        TreeView1.AllowDrop = False

        Me.Activate()
        Call Torikomi(DropNames)
        MenuItem1.Enabled = True
        MenuItem5.Enabled = True
        MenuItem6.Enabled = True
        MenuItem10.Enabled = True
        MenuItem7.Enabled = False
        TreeView1.AllowDrop = True
    End Sub

#End Region

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        Dim FiS As New FilterSet
        'フィルタ設定選択画面表示
        Dim NowPath As String
        FiS.FiltFlag = 1
        FiS.ShowDialog(Me)
        FiS.Dispose()
        NowPath = Application.ExecutablePath
        NowPath = Path.GetDirectoryName(NowPath) & "\"
        ' Clear comes first because DataSet.ReadXml adds rows to the tables already loaded.
        Filters.Clear()
        Filters.ReadXml(NowPath & "Filters.xml")
        Filters.GetXml()

    End Sub
    ''' <summary>
    ''' Decides whether a file passes the extension filter: the first row whose Exe equals the
    ''' file's extension, ignoring case, decides by its Flag, and a file matching no row is
    ''' rejected. With no rows at all, every non-empty path passes. "a.TXT" against a row with Exe
    ''' "txt" and Flag True returns True; "a.doc" with no "doc" row returns False.
    ''' </summary>
    Private Function FilterCheck(ByVal TextV As String) As Boolean
        '特定フィルタ処理用　フィルター条件と合致するか
        If TextV = "" Then Return False
        Dim MaxIndex As Integer
        MaxIndex = Filters.FilterExs.Count
        If MaxIndex = 0 Then
            '登録がひとつも無かったら無条件で表示する
            Return True
        End If
        Dim ii As Integer
        For ii = 0 To MaxIndex - 1
            If StrConv(Path.GetExtension(TextV), VbStrConv.Lowercase) _
            = "." & StrConv(Filters.FilterExs(ii).Exe, VbStrConv.Lowercase) Then
                If Filters.FilterExs(ii).Flag Then
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Writes Strs into the first sheet of a new hidden Excel workbook and saves it to WMpath;
    ''' modes 5 and 6 also turn each node's text cell into a hyperlink. Each COM object taken from
    ''' Excel goes through MRComObject before Excel is told to quit.
    ''' </summary>
    Private Sub Excelout(ByVal Strs(,) As Object, ByVal Wtout As Integer, ByVal WMpath As String, ByVal Winfo(,) As String, ByVal MDx As Integer)
        Dim xla As New Excel.Application
        Dim xlw As Excel.Workbook
        Dim xlsh As Excel.Worksheet
        Dim xlsheets As Excel.Sheets
        Dim xlbooks As Excel.Workbooks
        Dim RngAddr As String
        Dim RngX As Excel.Range
        xlbooks = xla.Workbooks
        xlw = xlbooks.Add
        xlsheets = xlw.Worksheets
        xlsh = xlsheets.Item(1)
        xla.Visible = False
        ' A1:Z spans 26 columns, the second dimension of Strs, and node count + 1 rows, the first;
        ' assigning the whole array to Value fills the block in one call.
        RngAddr = "A1:Z" & CStr(TreeView1.GetNodeCount(True) + 1)

        RngX = xlsh.Range(RngAddr)
        RngX.Value = Strs
        MRComObject(RngX)
        If Wtout = 5 Or Wtout = 6 Then
            Dim CellsX As Excel.Range
            Dim ii As Integer
            Dim jj As Integer

            CellsX = xlsh.Cells
            For ii = 1 To TreeView1.GetNodeCount(True) + 1
                For jj = 1 To MDx
                    ' Only the cell in column Winfo(row, 0), the node's depth, holds the node
                    ' text, so that cell alone gets the link; empty cells are skipped.
                    If Strs(ii - 1, jj - 1) <> Nothing AndAlso jj = Winfo(ii - 1, 0) Then
                        ' Sheet nodes get "#Name!A1" appended so the link opens that sheet:
                        ' "C:\x\book.xls" with sheet "Data" becomes "C:\x\book.xls#Data!A1".
                        If Winfo(ii - 1, 2) = "C" Then

                            If Wtout = 5 Then
                                Winfo(ii - 1, 1) &= "#" & Strs(ii - 1, jj - 1) & "!A1"
                            Else
                                Winfo(ii - 1, 3) &= "#" & Strs(ii - 1, jj - 1) & "!A1"
                            End If
                        End If
                        ' Mode 5 links to the disk path from the node's Tag; mode 6 links to the
                        ' node's tree path, such as "Docs\Sub\a.txt", a relative address.
                        If Wtout = 5 Then
                            xlsh.Hyperlinks.Add(CellsX(ii, jj), Winfo(ii - 1, 1), , Winfo(ii - 1, 1), Strs(ii - 1, jj - 1))
                        Else
                            xlsh.Hyperlinks.Add(CellsX(ii, jj), Winfo(ii - 1, 3), , Winfo(ii - 1, 3), Strs(ii - 1, jj - 1))
                        End If
                    End If
                Next
            Next
            MRComObject(CellsX)
        End If

        ' Alerts are off during SaveAs so an existing file is replaced without a prompt; the
        ' workbook is then closed without saving again.
        xla.DisplayAlerts = False
        xlsh.SaveAs(WMpath)

        xla.DisplayAlerts = True
        MRComObject(xlsh)


        MRComObject(xlsheets)
        xlw.Close(False)
        MRComObject(xlw)

        MRComObject(xlbooks)
        xla.Quit()
        MRComObject(xla)
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Releases a COM wrapper completely by calling ReleaseComObject until its count reaches 0;
    ''' Nothing and non-COM objects are ignored, and any error is swallowed. The caller's variable
    ''' still refers to the released wrapper, so it must not be used afterwards.
    ''' </summary>
    Private Sub MRComObject(ByVal objCom As Object)

        'COMオブジェクト解放処理
        Try
            If Not objCom Is Nothing AndAlso _
                System.Runtime.InteropServices.Marshal.IsComObject(objCom) Then
                Dim RefCount As Integer
                Do
                    RefCount = System.Runtime.InteropServices.Marshal.ReleaseComObject(objCom)
                Loop While RefCount > 0
            End If
        Catch

        Finally
            objCom = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Writes the last ComboBox choices (TGETK, TOUTK) into the first inis row of Sets.xml, keeps
    ''' the other settings as read, and closes the form. A missing Sets.xml shows a message and
    ''' leaves the form open.
    ''' </summary>
    Private Sub SaveSetD()
        Dim Str_Path As String
        Str_Path = Application.ExecutablePath
        Str_Path = Path.GetDirectoryName(Str_Path) & "\"

        Dim CDats As New Sets
        Try
            CDats.ReadXml(Str_Path & "Sets.xml")
            CDats.GetXml()

        Catch ex As Exception
            MsgBox("設定ファイルが見つかりません", MsgBoxStyle.Critical, Nothing)
            Exit Sub
        End Try

        CDats.inis(0).TGet = TGETK
        CDats.inis(0).TOut = TOUTK

        CDats.WriteXml(Str_Path & "Sets.xml")

        CDats.Dispose()

        Close()

    End Sub

    ''' <summary>
    ''' Asks for the root folder of a structure copy; returns an empty string on cancel.
    ''' </summary>
    Private Function FolderSelectRTN() As String
        Dim sfdg As New FolderBrowserDialog
        '初期値の指定
        sfdg.RootFolder = System.Environment.SpecialFolder.Desktop

        sfdg.ShowNewFolderButton = True
        'ダイアログのタイトルを指定する
        sfdg.Description = "コピー先ルートフォルダの選択"
        'ダイアログを表示する
        If sfdg.ShowDialog() = DialogResult.OK Then
            Return sfdg.SelectedPath
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Formats a byte count with the shell's StrFormatByteSize64A, which fills a 64-character
    ''' buffer; the NUL padding is trimmed off the result.
    ''' </summary>
    Private Function fGetFormatByteSize(ByVal myFileSize As Decimal) As String
        Dim filesize As String
        filesize = New String(ControlChars.NullChar, 64)
        StrFormatByteSize64A(Convert.ToInt64(myFileSize), filesize, filesize.Length)
        fGetFormatByteSize = filesize.TrimEnd(ControlChars.NullChar)
    End Function
    ''' <summary>
    ''' VBByRefStr lets the native call write into the managed String buffer; the size argument is
    ''' the buffer length in characters.
    ''' </summary>
    <DllImportAttribute("SHLWAPI.DLL", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)> _
    Private Shared Function StrFormatByteSize64A(ByVal qdw As Long, _
                                               <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pszBuf As String, _
                                               ByVal uiBufSize As Integer) As Integer
    End Function

    ''' <summary>
    ''' Copies the tree into a new bigf dialog and shows it modally. After CollapseAll,
    ''' NextVisibleNode steps over the root nodes only, and each root is cloned with its whole
    ''' subtree, so the copy holds the full tree.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        '別画面表示用ボタン

        If TreeView1.Nodes.Count = 0 Then
            Exit Sub
        End If

        TreeView1.CollapseAll()

        Dim Bg As bigf

        Bg = New bigf

        Dim i As Integer
        Dim Tvnode As TreeNode
        Dim CurNode As TreeNode

        CurNode = TreeView1.Nodes(0)
        TreeView1.SelectedNode = CurNode

        Do Until CurNode Is Nothing
            TreeView1.SelectedNode = CurNode

            CurNode = TreeView1.SelectedNode.NextVisibleNode
            Tvnode = CType(TreeView1.SelectedNode.Clone, TreeNode)
            Bg.TreeView1.Nodes.Add(Tvnode)
        Loop
        Bg.WIG.Images.Clear()
        Bg.ImageList1.Images.Clear()

        Bg.WIG.ImageSize = ImageList2.ImageSize

        ' Images are copied in order from ImageList2, so node ImageIndex values keep pointing at
        ' the same icons in the copy.
        For i = 0 To ImageList2.Images.Count - 1
            Bg.WIG.Images.Add(ImageList2.Images.Item(i))
            Bg.ImageList1.Images.Add(ImageList2.Images.Item(i))
        Next

        Bg.ShowDialog()
        Bg.Dispose()

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim Fc As FolderCHK

        Fc = New FolderCHK
        Fc.ShowDialog()
        Fc.Dispose()

    End Sub



    ''' <summary>
    ''' Stored for SaveSetD; ToriSet reads ComboBox1 again when importing.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TGETK = ComboBox1.SelectedIndex + 1

    End Sub

    ''' <summary>
    ''' Stored for SaveSetD; Button1_Click reads ComboBox2 again when exporting.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        TOUTK = ComboBox2.SelectedIndex + 1

    End Sub
End Class
