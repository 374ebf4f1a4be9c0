' ADO（ADODB、COM）の代わり（置き換え）。Form1.SheetsGet が呼ぶメンバーだけを持ち、
' Jet の OpenSchema(adSchemaTables) と同じシート名（"Sheet1$"、空白を含むと "'My Sheet$'"）を NPOI で返す。
Imports NPOI.HSSF.UserModel

Namespace ADODB

    Public Enum ConnectModeEnum
        adModeRead = 1
    End Enum

    Public Enum SchemaEnum
        adSchemaTables = 20
    End Enum

    Public Class Connection
        Public Property Mode As ConnectModeEnum
        Private Book As HSSFWorkbook

        '接続文字列の Data Source= のブックを開く。ブックとして読めなければ例外になる
        Public Sub Open(ByVal ConnectionString As String, ByVal UserID As String, ByVal Password As String, ByVal Options As Integer)
            Dim Source As String = ""
            For Each Part In ConnectionString.Split(";"c)
                If Part.Trim.StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then Source = Part.Trim.Substring(12)
            Next
            Using fs As New IO.FileStream(Source, IO.FileMode.Open, IO.FileAccess.Read)
                Book = New HSSFWorkbook(fs)
            End Using
        End Sub

        ''' <summary>
        ''' Schema is ignored and rows carry only TABLE_NAME, unlike ADO, which also gives
        ''' TABLE_TYPE and other columns.
        ''' </summary>
        Public Function OpenSchema(ByVal Schema As SchemaEnum) As Recordset
            Dim Names As New List(Of String)
            For i = 0 To Book.NumberOfSheets - 1
                Dim Name = Book.GetSheetName(i) & "$"
                Names.Add(If(Name.Contains(" "), "'" & Name & "'", Name))
            Next
            'OLE DB の TABLES は名前の順に並ぶ
            Names.Sort(StringComparer.Ordinal)
            Dim Tables As New Recordset
            For Each Name In Names
                Tables.Rows.Add(New Dictionary(Of String, Object) From {{"TABLE_NAME", Name}})
            Next
            Return Tables
        End Function

        Public Sub Close()
            Book = Nothing
        End Sub
    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

    Public Class Recordset
        Friend ReadOnly Rows As New List(Of Dictionary(Of String, Object))
        Private Position As Integer

        Public ReadOnly Property EOF As Boolean
            Get
                Return Position >= Rows.Count
            End Get
        End Property

        Public ReadOnly Property Fields(ByVal Index As Object) As Field
            Get
                Return New Field With {.Value = Rows(Position)(CStr(Index))}
            End Get
        End Property

        Public Sub MoveNext()
            Position += 1
        End Sub

        ''' <summary>
        ''' Does nothing, unlike ADO, which closes the recordset.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

End Namespace
