Module modMain

    Public cmd As ArrayList

    Public Sub Main()

        Try

            If My.Application.CommandLineArgs.Count = 0 Then Throw New System.Exception("This program cannot be run standalone.")

            Dim str As String = ""

            For Each s As String In My.Application.CommandLineArgs
                ' Arguments are rejoined so the split below sees the whole line. The space after
                ' the last one is dropped before the split.
                str &= s & " "

            Next

            cmd = New ArrayList(str.Remove(str.Length - 1).Split(";"c))

            frmMain.ShowDialog()


        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Module
