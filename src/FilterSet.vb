Public Class FilterSet

    '呼び出し元が設定する
    Public FiltFlag As Integer

    Dim Fil_Path As String

    'フィルタ一覧（Filters.xml）を読み込む
    Private Sub FilterSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fil_Path = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Filters.xml"
        ' 新しい行はチェック無し（除外）から始める
        Filters1.FilterExs.FlagColumn.DefaultValue = False
        Try
            Filters1.ReadXml(Fil_Path)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "警告")
        End Try
    End Sub

    'OK：一覧を Filters.xml に保存する
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataGridView1.EndEdit()
        BindingContext(Filters1, "FilterExs").EndCurrentEdit()
        ' 拡張子の入っていない行（一覧の入力用の空行など）は保存しない
        For Each Row As DataRow In Filters1.FilterExs.Select("Exe IS NULL OR Exe = ''")
            Row.Delete()
        Next
        Filters1.WriteXml(Fil_Path)
        Close()
    End Sub

End Class
