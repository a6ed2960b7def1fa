Namespace My
    
    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If My.Computer.FileSystem.DirectoryExists(My.Application.Info.DirectoryPath & "\Savefiles") Then
            Else
                ' Exit Sub only leaves this handler; the main form still opens, with an empty
                ' list.
                MsgBox("'Savefile' folder missing", MsgBoxStyle.OkOnly, "error")
                Exit Sub
            End If

            Dim i As Integer
            Dim folder As String

            Dim Directories() As String = IO.Directory.GetDirectories(My.Application.Info.DirectoryPath + "\Savefiles")
            For Each folder In Directories
                folder = folder.Remove(0, 4)
                Form1.ListBox1.Items.Add(IO.Path.GetFileName(folder))
            Next
            For i = 0 To (Form1.ListBox1.Items.Count - 1)
                ' Drops the first five characters of each folder name, so "01 - Start" shows as
                ' "Start". A name of five characters or fewer shows as an empty entry.
                Form1.ListBox1.Items(i) = Mid(Form1.ListBox1.Items(i), 6)
            Next
            ' Setting SelectedIndex to 0 on an empty list would throw.
            If Form1.ListBox1.Items.Count > 0 Then
                Form1.ListBox1.SelectedIndex = 0
            End If
        End Sub

    End Class


End Namespace
