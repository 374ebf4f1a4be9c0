Imports NPOI.HSSF.UserModel

'Excel 出力（Excel の置き換え）と .xls のシート取込（ADODB の置き換え）
Public Class ExcelTests

    ''' <summary>
    ''' Writes a real .xls holding empty sheets with the given names.
    ''' </summary>
    Private Shared Sub MakeBook(ByVal Path As String, ByVal ParamArray Sheets() As String)
        Dim Book As New HSSFWorkbook
        For Each S In Sheets
            Book.CreateSheet(S)
        Next
        Using fs As New IO.FileStream(Path, IO.FileMode.Create)
            Book.Write(fs)
        End Using
    End Sub

    Private Shared Function ReadSheet(ByVal Path As String) As NPOI.SS.UserModel.ISheet
        Using fs As New IO.FileStream(Path, IO.FileMode.Open)
            Return New HSSFWorkbook(fs).GetSheetAt(0)
        End Using
    End Function

    Private Shared Function Text(ByVal Sheet As NPOI.SS.UserModel.ISheet, ByVal R As Integer, ByVal C As Integer) As String
        ' A missing row or cell gives Nothing, so empty cells compare as null.
        Dim Cell = Sheet.GetRow(R)?.GetCell(C)
        Return If(Cell Is Nothing, Nothing, Cell.ToString)
    End Function

    <Fact>
    Public Sub ImportWorkbookSheets()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top")
        MakeBook(D & "/Top/book.xls", "Sheet1", "My Sheet")
        IO.File.WriteAllText(D & "/Top/bad.xls", "not a workbook")
        Run({D & "/Top"}, Sub(F)
                              ' Sheet nodes are in ordinal order: "My Sheet" precedes "Sheet1"
                              ' because "M" sorts before "S".
                              Assert.Equal("Top(A)[book.xls(B)[My Sheet(C),Sheet1(C)]]", Shape(F.TreeView1.Nodes))
                              ' bad.xls cannot be opened as a workbook, so the second message
                              ' names it.
                              Assert.Equal(2, Messages.Count)
                              Assert.Equal("取込み不能なデータがありました" & vbCrLf & D & "/Top/bad.xls" & vbCrLf & "を確認して下さい。", Messages(1))
                          End Sub)
    End Sub

    <Fact>
    Public Sub ExportExcelWithAndWithoutLinks()
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top/Sub")
        IO.File.WriteAllText(D & "/Top/a.txt", "abc")
        MakeBook(D & "/Top/Sub/b.xls", "Sheet1")
        Run({D & "/Top"}, Sub(F)
                              ' Choices 3, 4 and 5 yield a sheet without links, one with absolute
                              ' links and one with relative links, as the checks below show.
                              For Each Choice In {3, 4, 5}
                                  Export(F, Choice, D & "/out" & Choice & ".xls")
                              Next
                              Dim Sheet = ReadSheet(D & "/out3.xls")
                              'ツリーは CSV と同じセル：深さ 4 なので情報の列は 5 列目（F）から
                              Assert.Equal({"ファイル名称", "Top", "a.txt", "Sub", "b.xls", "Sheet1"}, {Text(Sheet, 0, 0), Text(Sheet, 1, 0), Text(Sheet, 2, 1), Text(Sheet, 3, 1), Text(Sheet, 4, 2), Text(Sheet, 5, 3)})
                              Assert.Equal({"　　├──", "　　└──", "　　　　　", "　　└──"}, {Text(Sheet, 2, 0), Text(Sheet, 3, 0), Text(Sheet, 4, 0), Text(Sheet, 4, 1)})
                              Assert.Equal({"サイズ（バイト）", "作成日付", "種類"}, {Text(Sheet, 0, 5), Text(Sheet, 0, 6), Text(Sheet, 0, 9)})
                              ' The size is the raw byte count, 3 for "abc".
                              Assert.Equal({"3", "txt"}, {Text(Sheet, 2, 5), Text(Sheet, 2, 9)})
                              Dim Made = Sheet.GetRow(2).GetCell(6)
                              ' Compared only to the second, since the cell holds the time as an
                              ' Excel date number.
                              Assert.Equal(New IO.FileInfo(D & "/Top/a.txt").CreationTime.ToString("yyyyMMddHHmmss"), Made.DateCellValue.ToString("yyyyMMddHHmmss"))
                              Assert.Null(Sheet.GetRow(2).GetCell(1).Hyperlink)
                              '絶対参照：ファイルのパス、シートは "#シート!A1"
                              Sheet = ReadSheet(D & "/out4.xls")
                              Assert.Equal(D & "/Top/a.txt", Sheet.GetRow(2).GetCell(1).Hyperlink.Address)
                              ' A sheet node links to its book file, with the place "Sheet1!A1"
                              ' kept as TextMark.
                              Dim Link = CType(Sheet.GetRow(5).GetCell(3).Hyperlink, HSSFHyperlink)
                              Assert.Equal({D & "/Top/Sub/b.xls", "Sheet1!A1"}, {Link.Address, Link.TextMark})
                              ' The header cell carries no link.
                              Assert.Null(Sheet.GetRow(0).GetCell(0).Hyperlink)
                              '相対参照：ツリーのパス
                              Sheet = ReadSheet(D & "/out5.xls")
                              Assert.Equal("Top\a.txt", Sheet.GetRow(2).GetCell(1).Hyperlink.Address)
                              Link = CType(Sheet.GetRow(5).GetCell(3).Hyperlink, HSSFHyperlink)
                              ' Relative links use the tree path, which for a sheet ends with the
                              ' sheet name.
                              Assert.Equal({"Top\Sub\b.xls\Sheet1", "Sheet1!A1"}, {Link.Address, Link.TextMark})
                              Assert.Equal("Sheet1", Text(Sheet, 5, 3))
                          End Sub)
    End Sub

    <Fact>
    Public Sub ExportLargeTreeToExcel()
        '.xls の書式は 4000 まで：日付のセルが多くても書き出せる
        Dim D = TempDir()
        IO.Directory.CreateDirectory(D & "/Top")
        ' Each of the 1400 files brings date cells; sharing one date style keeps the book under
        ' the style limit.
        For i = 1 To 1400
            IO.File.WriteAllText(D & "/Top/f" & i & ".txt", "")
        Next
        Run({D & "/Top"}, Sub(F)
                              Export(F, 3, D & "/big.xls")
                              ' LastRowNum is zero-based: the header is row 0, Top is row 1 and
                              ' the files fill rows 2 to 1401.
                              Assert.Equal(1401, ReadSheet(D & "/big.xls").LastRowNum)
                          End Sub)
    End Sub

End Class
