''' <summary>
''' Copies prepared save files into one of six numbered save slot folders under the user's
''' AppData\LocalLow folder, or deletes the file in a slot. Radio buttons 1 to 6 pick the slot, and
''' each click handler rebuilds the slot path from them before it acts. Button1 copies the single
''' Savefiles\SavedGame.asset beside the executable. Button3 copies the file from the Savefiles
''' subfolder that matches the ListBox1 entry, and Button2 only deletes. CheckBox1 fills ListBox1
''' either with five fixed names or with names taken from the Savefiles subfolders, and a name
''' resolves to a path only when it matches a branch in Button3_Click_1.
''' </summary>
Public Class Form1

    
    ''' <summary>
    ''' Copies the shared Savefiles\SavedGame.asset into the chosen slot and reports the result in
    ''' Label.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim file As String
        ' The source is checked before anything is deleted, so a missing source leaves the slot's
        ' current file in place.
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\Savefiles\SavedGame.asset") = True Then
           
        Else
            Label.Text = "SaveFile is missing!"
            Exit Sub
        End If

        ' Each checked radio button overwrites file with its own slot path. With RadioButton3
        ' checked, the result is the user profile folder plus the AppData\LocalLow path ending in
        ' \3\SavedGame.asset.
        If RadioButton1.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\1\SavedGame.asset"
        End If
        If RadioButton2.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\2\SavedGame.asset"
       
        End If
        If RadioButton3.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\3\SavedGame.asset"
        End If
        If RadioButton4.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\4\SavedGame.asset"
        End If
        If RadioButton5.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\5\SavedGame.asset"
        End If
        If RadioButton6.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\6\SavedGame.asset"
        End If
        ' The old slot file is deleted first because CopyFile without an overwrite argument throws
        ' when the destination already exists.
        If My.Computer.FileSystem.FileExists(file) = True Then
            My.Computer.FileSystem.DeleteFile(file)
            ' AllDialogs shows the shell copy dialogs. With DoNothing, cancelling them raises no
            ' exception, so the status text below is set only if the slot file is there.
            My.Computer.FileSystem.CopyFile(Application.StartupPath + "\Savefiles\SavedGame.asset", file, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        Else
            ' With no slot file there is nothing to conflict with, so the plain overload copies
            ' without showing dialogs.
            My.Computer.FileSystem.CopyFile(Application.StartupPath + "\Savefiles\SavedGame.asset", file)
        End If
        ' The label changes only after the destination is confirmed to exist, so a copy that
        ' produced no file leaves the previous status text.
        If My.Computer.FileSystem.FileExists(file) = True Then
            Label.Text = "NG+ file created"
        End If


    End Sub

    ''' <summary>
    ''' Empties the selected slot by deleting its file, and nothing is copied into it.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim file As String
        If RadioButton1.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\1\SavedGame.asset"
            
        End If
        If RadioButton2.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\2\SavedGame.asset"

        End If
        If RadioButton3.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\3\SavedGame.asset"
        End If
        If RadioButton4.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\4\SavedGame.asset"
        End If
        If RadioButton5.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\5\SavedGame.asset"
        End If
        If RadioButton6.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\6\SavedGame.asset"
        End If
        ' A slot that already has no file is reported rather than deleted, so repeated clicks do
        ' not reach DeleteFile on a missing path.
        If My.Computer.FileSystem.FileExists(file) = True Then
            My.Computer.FileSystem.DeleteFile(file)
            Label.Text = "new file created"
        Else
            Label.Text = "already empty file"
        End If

    End Sub

    ''' <summary>
    ''' Carries no Handles clause, so a click on Button3 runs Button3_Click_1 and not this method.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        If My.Computer.FileSystem.FileExists(Application.StartupPath + "\Savefiles\SavedGame.asset") = True Then
            Label.Text = "ready"
        Else
            My.Computer.FileSystem.CopyFile(Application.StartupPath + "\Savefiles\SavedGame.asset", "C:\Users\Public\Documents\TeslagradNG+File\SavedGame.asset")
            ' Success is judged only by whether the destination file exists after the copy.
            If My.Computer.FileSystem.FileExists("C:\Users\Public\Documents\TeslagradNG+File\SavedGame.asset") = True Then
                Label.Text = "ready"
            Else
                Label.Text = "something is wrong..."
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the save that matches the ListBox1 entry into the selected slot, replacing any file
    ''' already there.
    ''' </summary>
    Private Sub Button3_Click_1(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim file As String
      
        Dim selectedName As String
        Dim selected As String
        ' selectedName keeps the display text for the status label, while selected is reused below
        ' to hold the resolved source path.
        selectedName = ListBox1.SelectedItem
        selected = ListBox1.SelectedItem

        ' In Visual Basic, a Nothing string compares equal to "", so this test also catches the
        ' case where no list item is selected.
        If selected = "" Then
            Label.Text = "no save selected"
            Exit Sub
        
        
        ElseIf selected = "Beginning" Then
        selected = Application.StartupPath + "\Savefiles\01 - Beginning\SavedGame.asset"
        ElseIf selected = "Enter the Courtyard" Then
        selected = Application.StartupPath + "\Savefiles\02 - Enter the Courtyard\SavedGame.asset"
        ElseIf selected = "Trials" Then
        selected = Application.StartupPath + "\Savefiles\03 - Trials\SavedGame.asset"
        ElseIf selected = "Magic Carpet" Then
        selected = Application.StartupPath + "\Savefiles\04 - Magic Carpet\SavedGame.asset"
        ElseIf selected = "Fernus" Then
        selected = Application.StartupPath + "\Savefiles\05 - Fernus\SavedGame.asset"
        ElseIf selected = "Maglev" Then
        selected = Application.StartupPath + "\Savefiles\06 - Maglev\SavedGame.asset"
        ElseIf selected = "Thunderbolt" Then
        selected = Application.StartupPath + "\Savefiles\07 - Thunderbolt\SavedGame.asset"
        ElseIf selected = "Heartwood" Then
        selected = Application.StartupPath + "\Savefiles\08 - Heartwood\SavedGame.asset"
        ElseIf selected = "Maze" Then
        selected = Application.StartupPath + "\Savefiles\09 - Maze\SavedGame.asset"
        ElseIf selected = "Faradeus" Then
        selected = Application.StartupPath + "\Savefiles\10 - Faradeus\SavedGame.asset"
        ElseIf selected = "Shrine" Then
        selected = Application.StartupPath + "\Savefiles\11 - Shrine\SavedGame.asset"
        ElseIf selected = "Scrap Room" Then
        selected = Application.StartupPath + "\Savefiles\12 - Scrap Room\SavedGame.asset"
        ElseIf selected = "Fireproof" Then
        selected = Application.StartupPath + "\Savefiles\13 - Fireproof\SavedGame.asset"
        ElseIf selected = "Chokepoint" Then
        selected = Application.StartupPath + "\Savefiles\14 - Chokepoint\SavedGame.asset"
        ElseIf selected = "Oleg" Then
        selected = Application.StartupPath + "\Savefiles\15 - Oleg\SavedGame.asset"
        ElseIf selected = "Hamster Dance" Then
        selected = Application.StartupPath + "\Savefiles\16 - Hamster Dance\SavedGame.asset"
        ElseIf selected = "Feast Hall" Then
        selected = Application.StartupPath + "\Savefiles\17 - Feast Hall\SavedGame.asset"
        ElseIf selected = "Magnetic Ball" Then
        selected = Application.StartupPath + "\Savefiles\18 - Magnetic Ball\SavedGame.asset"
        ElseIf selected = "Tower Lazers" Then
        selected = Application.StartupPath + "\Savefiles\19 - Tower Lazers\SavedGame.asset"
        ElseIf selected = "Grand Design" Then
        selected = Application.StartupPath + "\Savefiles\20 - Grand Design\SavedGame.asset"
        ElseIf selected = "Guerickes Orb" Then
        selected = Application.StartupPath + "\Savefiles\21 - Guerickes Orb\SavedGame.asset"
        ElseIf selected = "Cleanup" Then
        selected = Application.StartupPath + "\Savefiles\22 - Cleanup\SavedGame.asset"
        ElseIf selected = "Approach the King" Then
        selected = Application.StartupPath + "\Savefiles\23 - Approach the King\SavedGame.asset"
        ElseIf selected = "Ye Olde King" Then
        selected = Application.StartupPath + "\Savefiles\24 - Ye Olde King\SavedGame.asset"
        ElseIf selected = "The Ende" Then
        selected = Application.StartupPath + "\Savefiles\25 - The Ende\SavedGame.asset"
        
            
        End If

        ' Uses the same slot resolution as the other buttons, and a later checked button in this
        ' order overwrites an earlier one.
        If RadioButton1.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\1\SavedGame.asset"

        End If
        If RadioButton2.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\2\SavedGame.asset"

        End If
        If RadioButton3.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\3\SavedGame.asset"
        End If
        If RadioButton4.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\4\SavedGame.asset"
        End If
        If RadioButton5.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\5\SavedGame.asset"
        End If
        If RadioButton6.Checked = True Then
            file = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) + "\AppData\LocalLow\Rain\Teslagrad\6\SavedGame.asset"
        End If
        ' Deleting first avoids the exception CopyFile raises for an existing destination. Both
        ' branches then copy the same source and set the same label text.
        If My.Computer.FileSystem.FileExists(file) = True Then
            My.Computer.FileSystem.DeleteFile(file)
            My.Computer.FileSystem.CopyFile(selected, file)
            Label.Text = selectedName + " File created"
        Else
            My.Computer.FileSystem.CopyFile(selected, file)
            Label.Text = selectedName + " File created"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds ListBox1 every time CheckBox1 changes, which discards the current selection.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ListBox1.Items.Clear()
            ' All five names have branches in Button3_Click_1, so each one resolves to a Savefiles
            ' subfolder.
            ListBox1.Items.Add("Fernus")
            ListBox1.Items.Add("Faradeus")
            ListBox1.Items.Add("Oleg")
            ListBox1.Items.Add("Guerickes Orb")
            ListBox1.Items.Add("Ye Olde King")

            ' Selecting the first entry gives Button3_Click_1 a selected name as soon as the list
            ' changes.
            ListBox1.SelectedIndex = 0

        ElseIf CheckBox1.Checked = False Then

            ListBox1.Items.Clear()
            ' GetDirectories throws DirectoryNotFoundException if Savefiles is absent. Removing
            ' four characters cuts only the front of the full path, and GetFileName then still
            ' returns the last segment, such as "03 - Trials".
            For Each folder As String In System.IO.Directory.GetDirectories(Application.StartupPath + "\Savefiles")
                folder = folder.Remove(0, 4)

                ListBox1.Items.Add(System.IO.Path.GetFileName(folder))
            Next

            For i = 0 To ListBox1.Items.Count - 1

                ' This drops the five-character "NN - " prefix, so "03 - Trials" becomes "Trials".
                ' The result must equal a name tested in Button3_Click_1. A folder name of five
                ' characters or fewer gives an empty entry.
                ListBox1.Items(i) = Mid(ListBox1.Items(i), 6)

            Next

            
            ' When Savefiles has no subfolders the list is empty, and setting index 0 throws
            ' ArgumentOutOfRangeException.
            ListBox1.SelectedIndex = 0


        End If
    End Sub
End Class
