Imports Clean_me_desktop

' One class, so the tests run one after another: each sets the desktop for the whole process.
Public Class Form1Tests

    ' A new folder as the desktop (Mono reads XDG_DESKTOP_DIR), holding the given files.
    Private Function Desktop(ParamArray bestanden As String()) As String
        ' Each file's content is its own name, so a later test can tell which desktop file ended
        ' up under a renamed path by reading it back.
        Dim map As String = NieuweMap()
        For Each bestand In bestanden
            IO.File.WriteAllText(IO.Path.Combine(map, bestand), bestand)
        Next
        ' The variable is set for the whole process and must be set before Start, because the form
        ' scans the desktop while it loads.
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", map)
        Return map
    End Function

    Private Function NieuweMap() As String
        ' GetRandomFileName gives an unused name under the temp folder, and FullName returns the
        ' absolute path that the tests compare against.
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
    End Function

    ' Shows Form1 as the program does, which runs Form1_Load.
    Private Function Start() As Form1
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ' What a click on a type does: tick it and select it.
    Private Sub Tick(f As Form1, type As String)
        ' IndexOf returns -1 when the type is not listed, so only pass types that the scan
        ' produced.
        Dim i As Integer = f.CheckedListBox1.Items.IndexOf(type)
        f.CheckedListBox1.SetItemChecked(i, True)
        f.CheckedListBox1.SelectedIndex = i
    End Sub

    ' Clicks "Organize selected" and closes the message box it ends with; returns its message.
    Private Function Organize(f As Form1) As String
        Dim bericht As String = Nothing
        ' A WinForms timer runs on the UI thread and still fires while the message box's modal
        ' loop pumps messages, even though PerformClick below does not return until the box
        ' closes.
        Dim klok As New Timer With {.Interval = 100}
        AddHandler klok.Tick,
            Sub()
                For Each venster As Form In Application.OpenForms
                    If venster.GetType().Name = "MessageBoxForm" Then
                        ' The box's type is matched by name and its text is read from a private
                        ' field by reflection, because neither is public.
                        bericht = venster.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(venster)
                        ' Closing the box ends its modal loop, which lets PerformClick return.
                        venster.Close()
                        Exit For
                    End If
                Next
            End Sub
        klok.Start()
        f.cmdClean.PerformClick()
        ' If no message box appeared, bericht stays Nothing.
        klok.Dispose()
        Return bericht
    End Function

    <Fact>
    Public Sub Start_lists_the_desktop_types_sorted_without_dot()
        Desktop("c.txt", "a.pdf", "b.pdf", "d.doc")
        Using f = Start()
            ' Two pdf files give one entry, so four files give three items, sorted and without the
            ' leading dot.
            Assert.Equal({"doc", "pdf", "txt"}, f.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub Start_on_an_empty_desktop_says_there_is_nothing_to_clean()
        Desktop()
        Using f = Start()
            Assert.Equal("Geen gegevens gevonden om op te ruimen", f.RichTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Ticking_a_type_shows_only_its_files()
        Desktop("a.pdf", "b.pdf", "c.txt")
        Using f = Start()
            Tick(f, "pdf")
            Assert.Contains("a.pdf", f.RichTextBox1.Text)
            Assert.Contains("b.pdf", f.RichTextBox1.Text)
            Assert.DoesNotContain("c.txt", f.RichTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Select_all_ticks_and_shows_everything_and_deselect_all_clears_it()
        Desktop("a.pdf", "c.txt")
        Using f = Start()
            f.cmdSelectall.PerformClick()
            Assert.Equal(2, f.CheckedListBox1.CheckedItems.Count)
            Assert.Contains("a.pdf", f.RichTextBox1.Text)
            Assert.Contains("c.txt", f.RichTextBox1.Text)

            f.cmdDeselectAll.PerformClick()
            Assert.Equal(0, f.CheckedListBox1.CheckedItems.Count)
            ' Deselecting everything is expected to empty the text completely, not to show the
            ' "nothing found" message.
            Assert.Equal("", f.RichTextBox1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Organize_moves_the_ticked_files_into_a_new_map_and_rescans()
        Dim bureaublad As String = Desktop("a.pdf", "c.txt")
        Dim doel As String = NieuweMap()
        Using f = Start()
            f.TxtDestinationFolder.Text = doel
            Tick(f, "pdf")
            Assert.Equal("de mappen zijn aangemaakt", Organize(f))
            Assert.Contains("Map pdf Aangemaakt", f.RichTextBox1.Text)
            Assert.True(IO.File.Exists(IO.Path.Combine(doel, "Map pdf", "a.pdf")))
            Assert.False(IO.File.Exists(IO.Path.Combine(bureaublad, "a.pdf")))
            ' Only the pdf file moved, so the rescan lists only txt.
            Assert.Equal({"txt"}, f.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub Organize_into_an_existing_map_numbers_a_taken_name()
        Desktop("report.pdf")
        Dim map As String = IO.Directory.CreateDirectory(IO.Path.Combine(NieuweMap(), "Map pdf")).FullName
        IO.File.WriteAllText(IO.Path.Combine(map, "report.pdf"), "")
        ' Both report.pdf and report1.pdf are taken, so the moved file is expected to become
        ' report2.pdf.
        IO.File.WriteAllText(IO.Path.Combine(map, "report1.pdf"), "")
        Using f = Start()
            f.TxtDestinationFolder.Text = IO.Path.GetDirectoryName(map)
            Tick(f, "pdf")
            Organize(f)
            Assert.Contains("Map pdf Bestaat reeds", f.RichTextBox1.Text)
            ' Content "report.pdf" proves that report2.pdf is the desktop file, because each
            ' desktop file holds its own name.
            Assert.Equal("report.pdf", IO.File.ReadAllText(IO.Path.Combine(map, "report2.pdf")))
        End Using
    End Sub

    <Fact>
    Public Sub Organize_reports_a_failure_and_leaves_the_files_on_the_desktop()
        Dim bureaublad As String = Desktop("a.pdf")
        Dim geenMap As String = IO.Path.Combine(NieuweMap(), "bestand")
        ' A plain file sits where the destination folder should be, so creating "Map pdf" under it
        ' fails.
        IO.File.WriteAllText(geenMap, "")
        Using f = Start()
            f.TxtDestinationFolder.Text = geenMap
            Tick(f, "pdf")
            Assert.StartsWith("The process failed: ", Organize(f))
            Assert.True(IO.File.Exists(IO.Path.Combine(bureaublad, "a.pdf")))
        End Using
    End Sub

    <Fact>
    Public Sub Destination_folder_is_kept_for_the_next_start()
        Dim bureaublad As String = Desktop()
        Dim ini As String = IO.Path.Combine(Application.StartupPath, "Clean me deskop.ini")
        ' File.Delete does not throw when the file is missing, so the first start always begins
        ' without saved settings.
        IO.File.Delete(ini)
        Dim doel As String = NieuweMap()
        Using f = Start()
            ' With no ini, the destination defaults to the desktop and is written to the ini at
            ' once.
            Assert.Equal(bureaublad, f.TxtDestinationFolder.Text)
            Assert.Contains("DestinationFolder=" & bureaublad, IO.File.ReadAllText(ini))
            ' The changed value is expected to be saved by the time the form is disposed at End
            ' Using.
            f.TxtDestinationFolder.Text = doel
        End Using
        Using f = Start()
            Assert.Equal(doel, f.TxtDestinationFolder.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Writing_an_ini_key_keeps_the_other_sections()
        Dim ini As String = IO.Path.Combine(NieuweMap(), "test.ini")
        clsini.WriteIni(ini, "A", "x", "1")
        clsini.WriteIni(ini, "B", "y", "2")
        ' After the first two writes the file is [A] x=1 then [B] y=2; this write finds x= inside
        ' [A] and replaces it in place, leaving [B] untouched.
        clsini.WriteIni(ini, "A", "x", "3")
        Assert.Equal("3", clsini.ReadIni(ini, "A", "x"))
        Assert.Equal("2", clsini.ReadIni(ini, "B", "y"))
    End Sub

End Class
