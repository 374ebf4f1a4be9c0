'「閉じる」は End でプロセスごと終わるので、その試験（FormTests.CloseSavesChoicesAndEnds）はこのプログラムを別のプロセスで動かす
Module CloseDriver

    Sub Main()
        ' Chooses indexes 2 and 5, which FormTests then finds saved as TGet 3 and TOut 6.
        Run({}, Sub(F)
                    F.ComboBox1.SelectedIndex = 2
                    F.ComboBox2.SelectedIndex = 5
                    F.Button2.PerformClick()
                End Sub)
        'End でプロセスが終わらなかったとき
        Environment.Exit(3)
    End Sub

End Module
