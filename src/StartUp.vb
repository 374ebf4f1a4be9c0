''' <summary>
''' Starts Form1 with the command-line paths, flagging whether any were given.
''' </summary>
Module StartUp

    '起動パラメータ（「送る」などで渡されたパス）をForm1に渡して起動する
    Sub Main(ByVal args() As String)
        Dim F As New Form1
        F.ParaIs = args.Length > 0
        F.ParaStr = args
        Application.Run(F)
    End Sub

End Module
