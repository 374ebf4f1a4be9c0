''' <summary>
''' Edits the extension filter list: Load reads Filters.xml beside the executable into the Filters1
''' dataset and copies each FilterExs row into the grid by hand, and OK rebuilds FilterExs from the
''' grid and writes the file.
''' </summary>
Public Class FilterSet

    '呼び出し元が設定する
    Public FiltFlag As Integer

    Dim Fil_Path As String

    'フィルタ一覧（Filters.xml）を読み込み、一覧に並べる
    '（Mono では DataSet に結び付けた一覧が後から読み込んだ行を表示せず、入力した行も失うので、一覧は結び付けない）
    Private Sub FilterSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fil_Path = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Filters.xml"
        Try
            ' A read failure is only reported; loading goes on with whatever rows were read, and
            ' OK still writes the file.
            Filters1.ReadXml(Fil_Path)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "警告")
        End Try
        For Each Row As Filters.FilterExsRow In Filters1.FilterExs
            DataGridView1.Rows.Add(Row.Exe, Row.Flag)
        Next
    End Sub

    'OK：一覧を Filters.xml に保存する
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataGridView1.EndEdit()
        ' Clearing first makes the file hold just the grid's rows, so rows deleted in the grid
        ' disappear.
        Filters1.FilterExs.Clear()
        ' 拡張子の入っていない行（一覧の入力用の空行など）は保存しない。チェック無しは除外
        For Each Row As DataGridViewRow In DataGridView1.Rows
            If CStr(Row.Cells(0).Value) <> "" Then Filters1.FilterExs.AddFilterExsRow(Row.Cells(0).Value, CBool(Row.Cells(1).Value))
        Next
        Filters1.WriteXml(Fil_Path)
        Close()
    End Sub

End Class
