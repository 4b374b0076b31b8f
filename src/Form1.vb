Partial Class Form1

    Shared Sub Main()
        Application.Run(New Form1())
    End Sub

End Class
