' Sorts the files on the user's desktop into one folder per file extension under a chosen
' destination folder. On load, the form lists each extension found on the desktop, and ToonFiles
' shows the desktop files whose extension is ticked. cmdClean_Click creates the folders, moves the
' files and then rebuilds the extension list. The destination folder is read from an ini file
' beside the program at startup and written back whenever its text box changes.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' The ini file sits in the program's startup folder.
    ''' </summary>
    Dim IniFilenaam As String = Application.StartupPath & "\" & "Clean me deskop.ini"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckedListBox1.CheckOnClick = True
        CenterToScreen()
        vindextenties()

        If CheckedListBox1.Items.Count = 0 Then
            RichTextBox1.Clear()
            RichTextBox1.Text = "Geen gegevens gevonden om op te ruimen"

        End If

        ' Setting the text here raises TxtDestinationFolder_TextChanged, so the value read is
        ' written straight back to the ini file.
        TxtDestinationFolder.Text = clsini.ReadIni(IniFilenaam, "Desitnation", "DestinationFolder")

        ' When no folder was stored, the desktop itself becomes the destination.
        If TxtDestinationFolder.Text = "" Then TxtDestinationFolder.Text = My.Computer.FileSystem.SpecialDirectories.Desktop

    End Sub

    ''' <summary>
    ''' Fills the list with the distinct extensions of the desktop files, without the dot, so
    ''' "notes.txt" gives "txt".
    ''' </summary>
    Sub vindextenties()
        CheckedListBox1.Items.Clear()

        For Each bestand In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Desktop)

            ' A file with no extension yields an empty item.
            Dim ds As String = System.IO.Path.GetExtension(bestand).Replace(".", "")
            ' The Contains test is case-sensitive, so "JPG" and "jpg" become two separate items.
            If CheckedListBox1.Items.Contains(ds) = False Then
                CheckedListBox1.Items.Add(ds)
            End If
        Next
        CheckedListBox1.Sorted = True

    End Sub

  
    Sub ToonFiles()
        RichTextBox1.Clear()

        ' With nothing ticked, the text box is left empty.
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub

        For Each bestand In My.Computer.FileSystem.GetFiles(My.Computer.FileSystem.SpecialDirectories.Desktop)
            Dim bestandnaam As String = Path.GetFileName(bestand)

            For i = 0 To CheckedListBox1.CheckedItems.Count - 1
                Dim chekeditem As String = CheckedListBox1.CheckedItems(i).ToString()

                ' The extension test is case-sensitive, so "photo.JPG" is not listed under a
                ' ticked "jpg".
                If Path.GetExtension(bestandnaam) = "." & chekeditem Then
                    RichTextBox1.Text &= (bestandnaam & vbNewLine)
                End If
            Next
        Next
    End Sub

    Private Sub cmdSelectall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectall.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
            ' The file list is rebuilt after each item is ticked, so the last call shows files for
            ' every extension.
            ToonFiles()
        Next
    End Sub

    Private Sub cmdDeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeselectAll.Click
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, False)

        Next
        ToonFiles()
    End Sub

    ''' <summary>
    ''' End stops the application at once.
    ''' </summary>
    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        End
    End Sub

    Private Sub cmdClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClean.Click

        Dim destinationFolderPath As String = String.Empty
        Dim destinationfoldername As String = String.Empty

        Dim originalFileName As String = ""
        Dim symbol As Integer = 1


      
        RichTextBox1.Clear()

        Try
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                Dim chk As CheckState = (CheckedListBox1.GetItemCheckState(i))

                'CheckState van de item ophalen
                'de waarde wordt toegekend aan de chk variable

                If chk = CheckState.Checked Then
                    'en alleen die wordt er dan gecheckt

                    destinationfoldername = "Map " & CheckedListBox1.Items(i).ToString()
                    ' An extension "pdf" gives the folder "<destination>\Map pdf".
                    destinationFolderPath = TxtDestinationFolder.Text & "\" & destinationfoldername

                    If Directory.Exists(destinationFolderPath) Then
                        RichTextBox1.Text &= (destinationfoldername & " Bestaat reeds" & vbNewLine)
                        RichTextBox1.Refresh()
                    Else
                        IO.Directory.CreateDirectory(destinationFolderPath)
                        RichTextBox1.Text &= (destinationfoldername & " Aangemaakt" & vbNewLine)
                        RichTextBox1.Refresh()
                    End If

                    ' The ticked extension is used as a search pattern on the desktop.
                    For Each originalFileName In Directory.GetFiles(My.Computer.FileSystem.SpecialDirectories.Desktop, "*." & (CheckedListBox1.Items(i).ToString()))
                        ' On Windows "*.htm" also finds "x.html"; only the ticked extension itself is moved.
                        If Not Path.GetExtension(originalFileName).Equals("." & CheckedListBox1.Items(i).ToString(), StringComparison.OrdinalIgnoreCase) Then Continue For
                        Dim destinationFileName As String = destinationFolderPath & "\" & (IO.Path.GetFileName(originalFileName))

                        ' The counter is reset for each file, so each file is checked against the
                        ' plain name first.
                        symbol = 0

                        While File.Exists(destinationFileName)

                            symbol += 1

                            ' Renaming repeats until the name is free, so with report.pdf and
                            ' report1.pdf already in the folder the next report.pdf becomes
                            ' report2.pdf. The file keeps its own extension.
                            destinationFileName = destinationFolderPath & "\" & (IO.Path.GetFileNameWithoutExtension(originalFileName)) & symbol & IO.Path.GetExtension(originalFileName)

                        End While

                        ' The file is moved only once the loop above has found a name not yet
                        ' taken.
                        File.Move(originalFileName, destinationFileName)

                        RichTextBox1.Text &= (originalFileName & " is verplaatst " & vbNewLine)
                        RichTextBox1.Refresh()

                    Next

                End If

            Next
            ' The message appears only when every ticked extension has been processed without an
            ' exception.
            MsgBox("de mappen zijn aangemaakt")
        Catch ex As Exception
            ' Shows the error that stopped the run.
            MsgBox("The process failed: " & ex.Message)
        End Try
        ' Runs after success or failure, so the list drops extensions whose files have all been
        ' moved. Files moved before a failure stay moved.
        vindextenties()
    End Sub

    ''' <summary>
    ''' Any change of selection refreshes the file list from the current ticks.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged

        ToonFiles()
    End Sub

    Private Sub CmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdBrowse.Click
        Dim bladeren As New FolderBrowserDialog

        bladeren.ShowNewFolderButton = True ' maakt het aanmaken van folders mogelijk

        If bladeren.ShowDialog = DialogResult.OK Then
            TxtDestinationFolder.Text = bladeren.SelectedPath

        End If
    End Sub

    Private Sub TxtDestinationFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDestinationFolder.TextChanged

        ' The ini file is written on every change to the text, including each keystroke.
        clsini.WriteIni(IniFilenaam, "Desitnation", "DestinationFolder", TxtDestinationFolder.Text)
    End Sub

End Class
