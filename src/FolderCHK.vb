''' <summary>
''' Lets the user pick a folder, then walks it depth-first and lists each folder whose subfolders or
''' files cannot be enumerated, with the error. It then reports either that every folder can be
''' imported or how many cannot.
''' </summary>
Public Class FolderCHK

    'フォルダを選択してチェックする
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sfdg As New FolderBrowserDialog
        sfdg.Description = "チェックするフォルダの選択"
        If sfdg.ShowDialog() <> DialogResult.OK Then Exit Sub

        ListBox1.Items.Clear()
        Call FolderCheck(New IO.DirectoryInfo(sfdg.SelectedPath))
        If ListBox1.Items.Count = 0 Then
            Label1.Text = "すべてのフォルダを取り込めます。"
        Else
            Label1.Text = CStr(ListBox1.Items.Count) & "件のフォルダが取り込めません。"
        End If
    End Sub

    ' 取込（Form1.addDirect）と同じく、サブフォルダとファイルの一覧が取れるかを下の階層まで調べる
    Private Sub FolderCheck(ByVal di As IO.DirectoryInfo)
        Dim Subs() As IO.DirectoryInfo
        Try
            Subs = di.GetDirectories()
            ' The result is unused; the call only checks that the file list can be read.
            di.GetFiles()
        Catch ex As Exception
            ListBox1.Items.Add(di.FullName & " ： " & ex.Message)
            Exit Sub
        End Try
        For Each afr As IO.DirectoryInfo In Subs
            Call FolderCheck(afr)
        Next
    End Sub

End Class
