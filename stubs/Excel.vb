' Excel のオートメーション（COM）の代わり（置き換え）。Form1.Excelout が呼ぶメンバーだけを持ち、
' ブックは NPOI でメモリ上に持って、SaveAs で本物の .xls を書き出す。
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Excel

    Public Class Application
        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' Empty: there is no Excel process to end, and Visible and DisplayAlerts change nothing.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        ''' <summary>
        ''' Gives a fresh workbook holding only Sheet1 and does not keep it in this collection,
        ''' unlike Excel.
        ''' </summary>
        Public Function Add() As Workbook
            Return New Workbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly Book As New HSSFWorkbook
        Public ReadOnly Property Worksheets As New Sheets

        Public Sub New()
            Worksheets.Items.Add(New Worksheet(Book.CreateSheet("Sheet1")))
        End Sub

        ''' <summary>
        ''' SaveChanges is ignored and nothing is saved; in Excel, True would save the workbook.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            Book.Close()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of Worksheet)

        '番号は 1 から
        Public Function Item(ByVal Index As Object) As Worksheet
            ' Only a number works; Excel also accepts a sheet name, which CInt rejects here.
            Return Items(CInt(Index) - 1)
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly Sheet As ISheet
        '.xls はブックに 4000 までしか書式を持てないので、日付の書式は 1 つを使い回す
        Friend ReadOnly DateStyle As ICellStyle
        Public ReadOnly Property Hyperlinks As Hyperlinks
        Public ReadOnly Property Cells As Range

        Friend Sub New(ByVal Sheet As ISheet)
            Me.Sheet = Sheet
            DateStyle = Sheet.Workbook.CreateCellStyle()
            DateStyle.DataFormat = Sheet.Workbook.CreateDataFormat().GetFormat("yyyy/m/d h:mm")
            Hyperlinks = New Hyperlinks()
            Cells = New Range(Me, 0, 0, 65536, 256)
        End Sub

        '"A1:Z10" の形のアドレス
        Public ReadOnly Property Range(ByVal Cell1 As String) As Range
            Get
                Dim First = New NPOI.SS.Util.CellReference(Cell1.Split(":"c)(0))
                Dim Last = New NPOI.SS.Util.CellReference(Cell1.Split(":"c).Last)
                Return New Range(Me, First.Row, First.Col, Last.Row - First.Row + 1, Last.Col - First.Col + 1)
            End Get
        End Property

        Public Sub SaveAs(ByVal Filename As String)
            ' FileMode.Create overwrites an existing file without asking, even with DisplayAlerts
            ' True, where Excel would prompt.
            Using fs As New IO.FileStream(Filename, IO.FileMode.Create)
                Sheet.Workbook.Write(fs)
            End Using
        End Sub
    End Class

    Public Class Range
        Private ReadOnly Owner As Worksheet
        Private ReadOnly Row, Col, Rows, Cols As Integer

        Friend Sub New(ByVal Owner As Worksheet, ByVal Row As Integer, ByVal Col As Integer, ByVal Rows As Integer, ByVal Cols As Integer)
            Me.Owner = Owner
            Me.Row = Row
            Me.Col = Col
            Me.Rows = Rows
            Me.Cols = Cols
        End Sub

        '範囲の中の 1 セル（行・列とも 1 から）
        Default Public ReadOnly Property Item(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Range
            Get
                Return New Range(Owner, Row + RowIndex - 1, Col + ColumnIndex - 1, 1, 1)
            End Get
        End Property

        '2 次元配列は左上から範囲に収まる分だけ、ほかの値は範囲の全セルに入れる。空の値はセルを作らない
        Public WriteOnly Property Value As Object
            Set(ByVal Values As Object)
                For i = 0 To Rows - 1
                    For j = 0 To Cols - 1
                        If TypeOf Values Is Object(,) Then
                            If i > UBound(Values, 1) Or j > UBound(Values, 2) Then Continue For
                            SetCell(i, j, Values(i, j))
                        Else
                            SetCell(i, j, Values)
                        End If
                    Next
                Next
            End Set
        End Property

        Private Sub SetCell(ByVal i As Integer, ByVal j As Integer, ByVal V As Object)
            ' An empty value leaves any earlier cell content in place, whereas Excel clears the
            ' cell.
            If V Is Nothing OrElse TypeOf V Is String AndAlso V = "" Then Exit Sub
            Dim C = Cell(i, j)
            If TypeOf V Is Date Then
                C.SetCellValue(CDate(V))
                C.CellStyle = Owner.DateStyle
            ElseIf TypeOf V Is String Then
                C.SetCellValue(CStr(V))
            ElseIf IsNumeric(V) Then
                C.SetCellValue(CDbl(V))
            Else
                C.SetCellValue(CStr(V))
            End If
        End Sub

        Friend Function Cell(ByVal i As Integer, ByVal j As Integer) As ICell
            Dim R = If(Owner.Sheet.GetRow(Row + i), Owner.Sheet.CreateRow(Row + i))
            Return If(R.GetCell(Col + j), R.CreateCell(Col + j))
        End Function
    End Class

    Public Class Hyperlinks
        'Excel と同じく Address の "#" より後ろはブック内の場所（サブアドレス）として扱う。
        'ScreenTip は NPOI の .xls に書く手段がないので保存されない
        Public Function Add(ByVal Anchor As Object, ByVal Address As String, Optional ByVal SubAddress As Object = Nothing, _
                            Optional ByVal ScreenTip As Object = Nothing, Optional ByVal TextToDisplay As Object = Nothing) As Object
            Dim Link As New HSSFHyperlink(HyperlinkType.File)
            Dim Parts = Address.Split(New Char() {"#"c}, 2)
            Link.Address = Parts(0)
            If Parts.Length > 1 Then SubAddress = Parts(1)
            If SubAddress IsNot Nothing Then
                Link.TextMark = CStr(SubAddress)
                'NPOI はリンクの設定に「場所あり」（HLINK_PLACE = &H8）が無いとサブアドレスを書き出さない
                Dim Opts = GetType(NPOI.HSSF.Record.HyperlinkRecord).GetField("_linkOpts", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Opts.SetValue(Link.record, CInt(Opts.GetValue(Link.record)) Or &H8)
            End If
            Dim C As ICell = CType(Anchor, Range).Cell(0, 0)
            If TextToDisplay IsNot Nothing Then
                C.SetCellValue(CStr(TextToDisplay))
                Link.Label = CStr(TextToDisplay)
            End If
            C.Hyperlink = Link
            Return Link
        End Function
    End Class

End Namespace
