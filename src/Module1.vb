''' <summary>
''' The start. The sheet is shown modally, so hiding it with 閉じる returns from ShowDialog and ends
''' the program.
''' </summary>
Module Module1

    Sub Main()
        Form3.ShowDialog()
    End Sub

End Module
