'ツリーの出力（CSV・テキスト・HTML）とフォルダ構造のコピー
Public Class OutputTests

    ''' <summary>
    ''' Builds Top/A/B/x.txt holding five bytes and Top/z,1.txt holding one byte, so the output has
    ''' a three-level branch and a file name with a comma that the CSV has to quote.
    ''' </summary>
    Private Shared Function MakeTree() As String
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/A/B")
        IO.File.WriteAllText(D & "/Top/A/B/x.txt", "12345")
        IO.File.WriteAllText(D & "/Top/z,1.txt", "z")
        Return D
    End Function

    ''' <summary>
    ''' Exports with the given output choice and reads the result back as code page 932, which is
    ''' the encoding the CSV byte check below also expects.
    ''' </summary>
    Private Shared Function Save(ByVal F As EvreDor.Form1, ByVal Choice As Integer, ByVal Path As String) As String()
        Export(F, Choice, Path)
        Return IO.File.ReadAllLines(Path, Text.Encoding.GetEncoding(932))
    End Function

    <Fact>
    Public Sub CsvTextAndHtml()
        Dim D = MakeTree()
        Dim X As New IO.FileInfo(D & "/Top/A/B/x.txt")
        Dim Z As New IO.FileInfo(D & "/Top/z,1.txt")
        ' The trailing columns for each file, in order: size, creation, last write, last access
        ' and type. "5" is the length of "12345" and "1" is the length of "z".
        Dim Info = {"5", CStr(X.CreationTime), CStr(X.LastWriteTime), CStr(X.LastAccessTime), "txt"}
        Dim ZInfo = {"1", CStr(Z.CreationTime), CStr(Z.LastWriteTime), CStr(Z.LastAccessTime), "txt"}
        Run({D & "/Top"}, Sub(F)
                              Dim Csv = Save(F, 0, D & "/out.csv")
                              ' Each tree depth gets its own CSV column, padded to five name
                              ' columns. For x.txt at depth three, three branch-drawing cells come
                              ' before the name and one empty cell follows it. z,1.txt is wrapped
                              ' in double quotes so its comma does not split the column.
                              Assert.Equal({"ファイル名称,,,,,サイズ（バイト）,作成日付,最終更新日付,アクセス日時,種類",
                                            "Top,,,,,,,,,",
                                            "　　├──,A,,,,,,,,",
                                            "　　│　　,　　└──,B,,,,,,,",
                                            "　　│　　,　　　　　,　　└──,x.txt,," & String.Join(",", Info),
                                            "　　└──,""z,1.txt"",,,," & String.Join(",", ZInfo)}, Csv)
                              'Shift-JIS（932）で書かれている
                              Assert.Equal(Text.Encoding.GetEncoding(932).GetBytes("ファイル名称,"), IO.File.ReadAllBytes(D & "/out.csv").Take(13).ToArray)
                              ' A successful export shows exactly one message, the offer to open
                              ' the new file.
                              Assert.Equal({"作成したファイルを起動しますか？"}, Messages)
                              Assert.Equal("作成完了", F.Label1.Text)
                              ' In the text output (choice 1), row 0 is the header, then Top, A
                              ' and B, so Txt(4) is x.txt. Columns are joined by four full-width
                              ' spaces, and another four follow the type.
                              Dim Txt = Save(F, 1, D & "/out.txt")
                              Assert.Equal("　　│　　　　　　　　　└──x.txt　　　　" & String.Join("　　　　", Info) & "　　　　", Txt(4))
                              Assert.Equal("　　└──z,1.txt　　　　" & String.Join("　　　　", ZInfo) & "　　　　", Txt(5))
                              Dim Html = Save(F, 2, D & "/out.htm")
                              Assert.Equal("<TR><TD>ファイル名</TD>", Html(5))
                              Assert.Equal("<TD>サイズ（バイト）</TD>", Html(6))
                              Assert.Contains("<TR><TD>　　└──z,1.txt</TD><TD>" & String.Join("</TD><TD>", ZInfo) & "</TD><TD></TD></TR>", Html)
                              Assert.Contains("<TR><TD>　　│　　　　　　　　　└──x.txt</TD><TD>" & String.Join("</TD><TD>", Info) & "</TD><TD></TD></TR>", Html)
                              '保存先の選択をキャンセル
                              Choose(Nothing)
                              ' With the save location answered as Nothing, the click stops before
                              ' writing and reports the cancellation in the label.
                              F.Button1.PerformClick()
                              Assert.Equal("保存を中止しました", F.Label1.Text)
                          End Sub)
    End Sub

    <Fact>
    Public Sub CopyFolderStructure()
        Dim D = MakeTree()
        IO.Directory.CreateDirectory(D & "/copy")
        Run({D & "/Top"}, Sub(F)
                              ' Output choice 6 recreates only the folder structure under the
                              ' chosen folder. The check below shows that no files are copied and
                              ' no message is shown.
                              F.ComboBox2.SelectedIndex = 6
                              Choose(D & "/copy")
                              F.Button1.PerformClick()
                              Assert.True(IO.Directory.Exists(D & "/copy/Top/A/B"))
                              Assert.Equal(0, IO.Directory.GetFiles(D & "/copy", "*", IO.SearchOption.AllDirectories).Length)
                              Assert.Empty(Messages)
                          End Sub)
    End Sub

End Class
