''' <summary>
''' Dialog for the display settings: Load reads Sets.xml beside the executable into a Sets dataset
''' and shows the first inis row in check boxes, radio buttons and an ordered list. OK writes the
''' controls back into that same row and saves the whole file. Because the row is edited in place,
''' fields this form does not show keep their loaded values. The up and down buttons shift the
''' selected list entry through Narabikae.
''' </summary>
Public Class Setting

    Dim CDats As New Sets
    Dim Str_Path As String

    '設定ファイル（Sets.xml）を読み込んで画面に表示する
    Private Sub Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Str_Path = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Sets.xml"
        Try
            CDats.ReadXml(Str_Path)
        Catch ex As Exception
            MsgBox("設定ファイルが見つかりません", MsgBoxStyle.Critical, Nothing)
            Close()
            Exit Sub
        End Try

        ' Expects at least one inis row; only the first one is used.
        CheckBox1.Checked = CDats.inis(0).TSize
        RadioButton1.Checked = CDats.inis(0).Tani = 0
        RadioButton2.Checked = CDats.inis(0).Tani = 1
        CheckBox2.Checked = CDats.inis(0).Mdate
        CheckBox3.Checked = CDats.inis(0).Kdate
        CheckBox4.Checked = CDats.inis(0).Maker
        CheckBox5.Checked = CDats.inis(0).Kind
        CheckBox6.Checked = CDats.inis(0).Filter
        ListBox1.Items.AddRange(CDats.inis(0).Narabi.Split(","))
    End Sub

    'OK：取込・出力の選択（TGet、TOut）はそのままで書き戻す
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        CDats.inis(0).TSize = CheckBox1.Checked
        CDats.inis(0).Tani = IIf(RadioButton2.Checked, 1, 0)
        CDats.inis(0).Mdate = CheckBox2.Checked
        CDats.inis(0).Kdate = CheckBox3.Checked
        CDats.inis(0).Maker = CheckBox4.Checked
        CDats.inis(0).Kind = CheckBox5.Checked
        CDats.inis(0).Filter = CheckBox6.Checked
        ' Sized to the item count so that Join rebuilds Narabi in list order, for example "a,b,c".
        Dim Narabi(ListBox1.Items.Count - 1) As String
        ListBox1.Items.CopyTo(Narabi, 0)
        CDats.inis(0).Narabi = String.Join(",", Narabi)
        CDats.WriteXml(Str_Path)
        Close()
    End Sub

    '並び順を上へ
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call Narabikae(-1)
    End Sub

    '並び順を下へ
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Call Narabikae(1)
    End Sub

    Private Sub Narabikae(ByVal Muki As Integer)
        Dim i As Integer = ListBox1.SelectedIndex
        ' Refuses a move with nothing selected or past either end: with 4 items, index 3 plus 1
        ' gives 4, so nothing happens.
        If i < 0 Or i + Muki < 0 Or i + Muki >= ListBox1.Items.Count Then Exit Sub
        Dim Komoku As Object = ListBox1.Items(i)
        ListBox1.Items.RemoveAt(i)
        ListBox1.Items.Insert(i + Muki, Komoku)
        ListBox1.SelectedIndex = i + Muki
    End Sub

End Class
