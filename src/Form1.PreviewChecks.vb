' Builds a preview of new folder names in ListView2 from the rows of ListView1, then checks that
' preview before a rename may start. Populate_listbox2_foldermode checks both directories and
' normalises the destination path. It then passes each source name through Rename_File_string,
' wraps the result in counted prefixes and suffixes, copies detail columns, and finally calls
' testrenamer. testrenamer combines checkforinvalidchars with three scans of ListView2 (names
' already on disk, repeated names, empty names), colours the rows they report, and then enables or
' disables the rename start. Every scan resets, fills and hides the shared ToolStripProgressBar1
' and rewrites StatusLabel, so they work only when run one after another on the UI thread.
Imports System.IO
Imports System.ComponentModel
Imports System.Security.Principal

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing at all unless autopopulatelistbox2 is True. The two early exits below also skip
    ''' hiding LabelCancel1 and the GC.Collect at the end.
    ''' </summary>
    Sub Populate_listbox2_foldermode()

        ' The settings string copysourcedirtextstring works as a placeholder meaning "same as
        ' source". It is swapped for the real source path before any check runs.
        If ComboBox_Destination_dir.Text = My.Settings.copysourcedirtextstring Then ComboBox_Destination_dir.Text = ComboBox_Source_Dir.Text

        If autopopulatelistbox2 = True Then
            ComboBox_Destination_dir.BackColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)

            ' A missing source disables the destination box and empties ListView1, not ListView2,
            ' before leaving.
            If My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) = False Then
                ComboBox_Destination_dir.Enabled = False
                ListView1.Items.Clear()
                Call DisableRenameStart("Source directory does not exist.")
                Exit Sub
            End If

            ' A missing destination empties the preview list instead and leaves the destination
            ' box enabled.
            If My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text) = False Then
                ListView2.Items.Clear()
                Call DisableRenameStart("Destination Directory does not exist.")
                Exit Sub
            End If
            If My.Settings.showdestinationpanel = False Then showdestinationpanel()

            ' The destination is trimmed and then given a trailing separator. Example: " D:\Out "
            ' becomes "D:\Out\". The backslash is tested first, so a path holding both kinds gets
            ' a backslash. A path with no separator at all gets none.
            ComboBox_Destination_dir.Text = LTrim(ComboBox_Destination_dir.Text)
            ComboBox_Destination_dir.Text = RTrim(ComboBox_Destination_dir.Text)
            If InStr(ComboBox_Destination_dir.Text, "\") <> 0 Then
                If InStrRev(ComboBox_Destination_dir.Text, "\") <> Len(ComboBox_Destination_dir.Text) Then ComboBox_Destination_dir.Text = ComboBox_Destination_dir.Text & "\"
            ElseIf InStr(ComboBox_Destination_dir.Text, "/") <> 0 Then
                If InStrRev(ComboBox_Destination_dir.Text, "/") <> Len(ComboBox_Destination_dir.Text) Then ComboBox_Destination_dir.Text = ComboBox_Destination_dir.Text & "/"
            End If
            ' Runs after normalisation, so the saved location already carries the trailing
            ' separator.
            Call Destination_dir_location_save()

            Dim addchar1 As String
            ListView2.Focus()

            ' addchar1 separates prefix counters from the name, and addchar2 separates suffix
            ' counters.
            If CheckBox_addspace1.Checked = True Then addchar1 = " " Else addchar1 = ""
            Dim addchar2 As String
            If CheckBox_addspace2.Checked = True Then addchar2 = " " Else addchar2 = ""

            Dim beginpad As Integer = CType(NumericUpDown_padbeginningnums.Value, Integer)
            Dim endpad As Integer = CType(NumericUpDown_padendingnums.Value, Integer)

            ' The counters keep the Decimal type of NumericUpDown.Value. They are increased once
            ' per use and never reset inside the loop, so numbering runs across the whole list in
            ' ListView1 order.
            Dim startpoint1 = NumericUpDown_beginconsecwithnum1.Value
            Dim startpoint2 = NumericUpDown_beginconsecwithnum2.Value

            If startpoint1 = Nothing Then startpoint1 = 0
            If startpoint2 = Nothing Then startpoint2 = 0

            ' VB's And evaluates every operand, so both DirectoryExists calls run even when a text
            ' is empty.
            If ComboBox_Source_Dir.Text <> Nothing And ComboBox_Destination_dir.Text <> Nothing And My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) And My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text) Then

                ' The copy-or-move button is offered only when source and destination differ. The
                ' ElseIf calls aresourceanddestinationequal a second time.
                If Not aresourceanddestinationequal() Then

                    buttoncopyormove.Visible = True

                ElseIf aresourceanddestinationequal() Then

                    buttoncopyormove.Visible = False

                End If
                StatusLabel.Image = Nothing
                ' The preview is rebuilt from scratch on every call, so rows from an earlier run
                ' never remain.
                ListView2.Items.Clear()

                Listview2status.Text = "0 Items."
                If ListView1.Items.Count > 0 Then

                    ToolStripProgressBar1.Value = 0
                    ToolStripProgressBar1.Visible = True
                    ' Maximum equals the source row count, and the bar is increased once per row
                    ' at the end of each pass.
                    ToolStripProgressBar1.Maximum = ListView1.Items.Count
                    For Each item In ListView1.Items

                        ' Refresh repaints the strip at once, so the per-item text shows while
                        ' this loop holds the UI thread.
                        StatusLabel.Text = "Generating sample foldernames < " & item.text & " >"
                        StatusStrip1.Refresh()

                        ' Rename_File_string supplies the base new name. The counters below are
                        ' only added around its result.
                        Dim newname = Rename_File_string(item.text)

                        If CheckBox_useconsnumsb4file.Checked = True Or CheckBox_useconslettersb4file.Checked = True Then


                            ' When both number and letter prefixes are on, they share the counter
                            ' startpoint1 and each adds 1, so one item uses two values. The letters
                            ' are prepended last, so they end up leftmost. Example: startpoint1 1
                            ' and name "x" give "1x", then itl(2) is put in front of that.
                            If CheckBox_useconsnumsb4file.Checked = True Then
                                ' Numbers are left-padded with zeros to beginpad digits. Example:
                                ' startpoint1 7 and pad 3 give StrDup(2, "0") & "7" = "007". A
                                ' number already that long or longer is left as is, with no
                                ' truncation.
                                If beginpad > Len(startpoint1.ToString) Then
                                    newname = StrDup(beginpad - Len(startpoint1.ToString), "0") & startpoint1.ToString & addchar1 & newname
                                Else
                                    newname = startpoint1.ToString & addchar1 & newname
                                End If
                                startpoint1 = startpoint1 + 1
                            End If
                            If CheckBox_useconslettersb4file.Checked = True Then
                                ' Letters need a counter of at least 1, so a zero start is raised
                                ' to 1 first. Example: letters only with start 0 call itl(1), and
                                ' the next item gets itl(2).
                                If startpoint1 = 0 Then startpoint1 = 1
                                ' With the case box unchecked, itl's output is used as returned.
                                ' Checked, it is passed through LCase.
                                If CheckBox_conslettercase.Checked = False Then

                                    newname = itl(startpoint1) & addchar1 & newname
                                Else
                                    newname = LCase(itl(startpoint1)) & addchar1 & newname
                                End If
                                startpoint1 = startpoint1 + 1
                            End If


                        End If

                        ' The suffix works like the prefix but with the counter startpoint2.
                        ' Numbers are appended first and letters after them, so letters end up
                        ' rightmost.
                        If CheckBox_useconsnumsafterfile.Checked = True Or CheckBox_useconslettersafterfile.Checked = True Then
                            If CheckBox_useconsnumsafterfile.Checked = True Then
                                ' Example: endpad 2 and startpoint2 5 give newname & addchar2 &
                                ' "05". Then startpoint2 becomes 6 for the next item.
                                If endpad > Len(startpoint2.ToString) Then
                                    newname = newname & addchar2 & StrDup(endpad - Len(startpoint2.ToString), "0") & startpoint2.ToString
                                Else
                                    newname = newname & addchar2 & startpoint2.ToString
                                End If

                                startpoint2 = startpoint2 + 1
                            End If

                            If CheckBox_useconslettersafterfile.Checked = True Then

                                ' Same raise from zero to one as for the prefix letters, so suffix
                                ' letters never call itl(0).
                                If startpoint2 = 0 Then startpoint2 = 1
                                If CheckBox_conslettercase2.Checked = False Then
                                    newname = newname & addchar2 & itl(startpoint2)
                                Else
                                    newname = newname & addchar2 & LCase(itl(startpoint2))
                                End If

                                startpoint2 = startpoint2 + 1
                            End If
                        End If

                        ListView2.Items.Add(newname)

                        ' ListView2 was cleared above and gets exactly one item per ListView1
                        ' item, in the same order. So lvwitem.Index also addresses the matching
                        ' source row.
                        Dim lvwitem As System.Windows.Forms.ListViewItem = ListView2.Items.Item(ListView2.Items.Count - 1)
                        ' The preview row takes the source row's ImageKey, so both lists show the
                        ' same icon per entry.
                        lvwitem.ImageKey = ListView1.Items.Item(lvwitem.Index).ImageKey
                        ' Detail sub-items are filled only when the view selector is at index 1.
                        ' SubItems.Add appends, so each value lands in the next free slot. Columns
                        ' are matched by header text, and headers outside these six add nothing.
                        If comboboxlistviewtype.SelectedIndex = 1 Then
                            For Each col As ColumnHeader In ListView2.Columns

                                Select Case col.Text
                                    Case "Size"
                                        ' The value is read from the source row at the same column
                                        ' index, so ListView1 must share ListView2's column
                                        ' layout.
                                        lvwitem.SubItems.Add(ListView1.Items.Item(lvwitem.Index).SubItems(col.Index).Text)
                                    Case "Created"
                                        If CheckBox_filecreateddate.Checked = True Then
                                            ' When the created-date override is on, the preview
                                            ' shows the picker's value converted to UTC instead of
                                            ' the source date.
                                            lvwitem.SubItems.Add(DateTimePicker_filecreated.Value.ToUniversalTime)
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items.Item(lvwitem.Index).SubItems(col.Index).Text)
                                        End If
                                    Case "Modified"
                                        If CheckBox_filemodifieddate.Checked = True Then
                                            lvwitem.SubItems.Add(DateTimePicker_filemodified.Value.ToUniversalTime)

                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items.Item(lvwitem.Index).SubItems(col.Index).Text)
                                        End If
                                    Case "ReadOnly"
                                        ' The attribute columns show Yes/No from the attribute
                                        ' checkboxes only while applying attributes is enabled.
                                        ' Otherwise the source row's text is copied through.
                                        If CheckBox_applyfileattributes.Checked = True Then
                                            If CheckBox_fileattributereadonly.Checked = True Then
                                                lvwitem.SubItems.Add("Yes")
                                            Else
                                                lvwitem.SubItems.Add("No")
                                            End If
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items.Item(lvwitem.Index).SubItems(col.Index).Text)
                                        End If
                                    Case "Hidden"
                                        If CheckBox_applyfileattributes.Checked = True Then
                                            If CheckBox_fileattributehide.Checked = True Then
                                                lvwitem.SubItems.Add("Yes")
                                            Else
                                                lvwitem.SubItems.Add("No")
                                            End If
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items.Item(lvwitem.Index).SubItems(col.Index).Text)
                                        End If
                                    Case "System"
                                        If CheckBox_applyfileattributes.Checked = True Then
                                            If CheckBox_fileattributesystem.Checked = True Then
                                                lvwitem.SubItems.Add("Yes")
                                            Else
                                                lvwitem.SubItems.Add("No")
                                            End If
                                        Else
                                            lvwitem.SubItems.Add(ListView1.Items.Item(lvwitem.Index).SubItems(col.Index).Text)
                                        End If
                                End Select
                            Next
                        End If
                        ToolStripProgressBar1.Increment(1)
                    Next
                    ToolStripProgressBar1.Value = 0
                    ToolStripProgressBar1.Visible = False
                    ' The status text is updated from the finished list, and then the whole
                    ' preview is validated.
                    Call listview2statusupdate()
                    Call testrenamer()
                ElseIf ListView1.Items.Count = 0 Then
                    Call testrenamer()

                    ' The apply button is enabled if any one of the attribute, created-date or
                    ' modified-date options is on, even with nothing listed.
                    If CheckBox_applyfileattributes.Checked = True Or CheckBox_filecreateddate.Checked = True Or CheckBox_filemodifieddate.Checked = True Then
                        button_applyfileattribues.Enabled = True
                    Else
                        button_applyfileattribues.Enabled = False
                    End If
                    StatusLabel.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
                    ' Counts the source's direct subfolders with no filter. A non-zero count with
                    ' an empty list therefore points to the filter or the hidden/system settings,
                    ' which the message names.
                    Dim foldercount As Integer = My.Computer.FileSystem.GetDirectories(ComboBox_Source_Dir.Text).Count

                    If foldercount > 0 Then

                        Dim foldercounttext As String = "0 out of " & foldercount.ToString & " Folders loaded"

                        ' The first compare checks only the first three characters,
                        ' case-insensitive. Example: "*.txt" adds the filter hint, while "*.*" or
                        ' "*" do not.
                        If String.Compare(ComboBox_SourceDir_Wildcard.Text, 0, "*.*", 0, 3, True) <> 0 And String.Compare(ComboBox_SourceDir_Wildcard.Text, "*", True) <> 0 Then foldercounttext = foldercounttext & ", Check Source filter"
                        If My.Settings.showhiddenitems = False Then foldercounttext = foldercounttext & ", Hidden folders not shown"
                        If My.Settings.showsystemitems = False Then foldercounttext = foldercounttext & ", System folders not shown"
                        StatusLabel.Text = foldercounttext
                    ElseIf foldercount = 0 Then
                        StatusLabel.Text = "0 folders in " & ControlChars.Quote & ComboBox_Source_Dir.Text & ControlChars.Quote
                    End If
                End If
            Else
                Call DisableRenameStart("Source or destination does not exist.")
            End If
            ' Reached only on the path that passed both early exits.
            LabelCancel1.Visible = False
            GC.Collect()
        End If

    End Sub

    ''' <summary>
    ''' Runs every check even after one fails, then calls EnableRenameStart or DisableRenameStart
    ''' once, based on errorsfound.
    ''' </summary>
    Sub testrenamer()

        StatusLabel.Text = "Testing..."
        StatusStrip1.Refresh()
        Dim errorsfound As Boolean
        ' A missing directory sets errorsfound and clears the matching list. The scans below then
        ' see whatever ListView2 still holds.
        If Not My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text) Then
            errorsfound = True
            ListView2.Items.Clear()
            DisableRenameStart("Destination directory does not exist.")
        End If
        If Not My.Computer.FileSystem.DirectoryExists(ComboBox_Source_Dir.Text) Then
            errorsfound = True
            ListView1.Items.Clear()
            DisableRenameStart("Source directory does not exist.")
        End If
        Dim message As String = ""
        ' checkforinvalidchars colours the offending textbox and disables buttons itself. Here
        ' only the flag and message text are taken.
        If checkforinvalidchars() Then
            errorsfound = True
            message = "Invalid Characters Used in Filename. "
        End If

        ListView2.SelectedItems.Clear()

        ' The three functions have no declared return type, so they return Object. Their .count
        ' and the loops over them are late-bound, though each returns a List(Of Integer) of
        ' ListView2 row indexes.
        Dim alreadyexists = testforexistingfilenames()
        Dim thesame = testforsamefilenames()
        Dim empties = testforemptyfilenames()

        ' A row can appear in more than one list and is coloured once per list. Example message
        ' for two names already on disk: "2 names already exist, ".
        If alreadyexists.count > 0 Then
            errorsfound = True
            For Each index In alreadyexists
                ListView2.Items.Item(index).backcolor = My.Settings.ERRORCOLOR
            Next

            message = message & alreadyexists.count.ToString & " names already exist, "
        End If
        If thesame.count > 0 Then
            errorsfound = True
            For Each index In thesame
                ListView2.Items.Item(index).backcolor = My.Settings.ERRORCOLOR
            Next

            ' Every row of a repeated name is counted. Example: names a, b, a give "2 names are
            ' the same, ".
            message = message & thesame.count.ToString & " names are the same, "
        End If
        If empties.count > 0 Then
            errorsfound = True
            For Each index In empties
                ListView2.Items.Item(index).backcolor = My.Settings.ERRORCOLOR
            Next

            message = message & empties.count.ToString & " names are empty"
        End If
        ' The start is enabled only when none of the directory, character, existing, duplicate or
        ' empty checks set the flag.
        If errorsfound = False Then
            EnableRenameStart()
        Else
            DisableRenameStart(message)
        End If
    End Sub

    ''' <summary>
    ''' Scans four textboxes for the characters " \ / : * ? | = &gt; &lt;. problemtextbox is
    ''' overwritten by each later match, so only the last offending box in the order replace,
    ''' replace2, beginning, end gets coloured. Example: bad text in both the first replace box and
    ''' the end box colours only the end box.
    ''' </summary>
    Function checkforinvalidchars() As Boolean

        ' Declared as Object, so the BackColor assignment below is late-bound.
        Dim problemtextbox As Object = Nothing
        Dim errorfound As Boolean = False
        If TextBox_replace_string_with.Text.Contains(ControlChars.Quote) Or TextBox_replace_string_with.Text.Contains("\") Or TextBox_replace_string_with.Text.Contains("/") Or TextBox_replace_string_with.Text.Contains(":") Or TextBox_replace_string_with.Text.Contains("*") Or TextBox_replace_string_with.Text.Contains("?") Or TextBox_replace_string_with.Text.Contains("|") Or TextBox_replace_string_with.Text.Contains("=") Or TextBox_replace_string_with.Text.Contains(">") Or TextBox_replace_string_with.Text.Contains("<") Then
            problemtextbox = TextBox_replace_string_with
            errorfound = True
        End If

        If TextBox_replace_string_with2.Text.Contains(ControlChars.Quote) Or TextBox_replace_string_with2.Text.Contains("\") Or TextBox_replace_string_with2.Text.Contains("/") Or TextBox_replace_string_with2.Text.Contains(":") Or TextBox_replace_string_with2.Text.Contains("*") Or TextBox_replace_string_with2.Text.Contains("?") Or TextBox_replace_string_with2.Text.Contains("|") Or TextBox_replace_string_with2.Text.Contains("=") Or TextBox_replace_string_with2.Text.Contains(">") Or TextBox_replace_string_with2.Text.Contains("<") Then
            problemtextbox = TextBox_replace_string_with2
            errorfound = True

        End If

        If TextBox_Beginning_String.Text.Contains(ControlChars.Quote) Or TextBox_Beginning_String.Text.Contains("\") Or TextBox_Beginning_String.Text.Contains("/") Or TextBox_Beginning_String.Text.Contains(":") Or TextBox_Beginning_String.Text.Contains("*") Or TextBox_Beginning_String.Text.Contains("?") Or TextBox_Beginning_String.Text.Contains("|") Or TextBox_Beginning_String.Text.Contains("=") Or TextBox_Beginning_String.Text.Contains(">") Or TextBox_Beginning_String.Text.Contains("<") Then
            problemtextbox = TextBox_Beginning_String
            errorfound = True

        End If

        If TextBox_End_String.Text.Contains(ControlChars.Quote) Or TextBox_End_String.Text.Contains("\") Or TextBox_End_String.Text.Contains("/") Or TextBox_End_String.Text.Contains(":") Or TextBox_End_String.Text.Contains("*") Or TextBox_End_String.Text.Contains("?") Or TextBox_End_String.Text.Contains("|") Or TextBox_End_String.Text.Contains("=") Or TextBox_End_String.Text.Contains(">") Or TextBox_End_String.Text.Contains("<") Then
            problemtextbox = TextBox_End_String
            errorfound = True
        End If

        If errorfound = True Then
            ' testrenamer calls DisableRenameStart again afterwards with its fuller message.
            Call DisableRenameStart("Invalid Characters Used in Filename.")
            problemtextbox.BackColor = My.Settings.ERRORCOLOR
            Button_addreplacementchars.Enabled = False
            Button_addreplacementextensions.Enabled = False
        Else
            ' On success all four scanned boxes, plus textboxquickrename, which is not scanned
            ' here, take TextBox_replace_string's back colour to clear earlier error colouring.
            TextBox_replace_string_with.BackColor = TextBox_replace_string.BackColor
            TextBox_replace_string_with2.BackColor = TextBox_replace_string.BackColor
            TextBox_Beginning_String.BackColor = TextBox_replace_string.BackColor
            TextBox_End_String.BackColor = TextBox_replace_string.BackColor
            textboxquickrename.BackColor = TextBox_replace_string.BackColor

            Button_addreplacementchars.Enabled = True

            Button_addreplacementextensions.Enabled = True

        End If
        Return errorfound
    End Function

    ''' <summary>
    ''' Tests each preview name against the destination on disk and returns the row indexes of names
    ''' already present. FILEMODE is checked before FOLDERMODE, and with neither set, no index is
    ''' ever added.
    ''' </summary>
    Function testforexistingfilenames()
        Dim exists As New List(Of Integer)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Maximum = ListView2.Items.Count

        StatusLabel.Text = "Testing for existing names."
        StatusStrip1.Refresh()

        For Each Item In ListView2.Items
            If My.Settings.FILEMODE = True Then
                ' The path is built by adding "\" and the name to the destination text, which
                ' after normalisation may already end in a separator.
                If My.Computer.FileSystem.FileExists(ComboBox_Destination_dir.Text & "\" & Item.text) Then
                    exists.Add(ListView2.Items.IndexOf(Item))
                End If
            ElseIf My.Settings.FOLDERMODE = True Then
                If My.Computer.FileSystem.DirectoryExists(ComboBox_Destination_dir.Text & "\" & Item.text) Then
                    exists.Add(ListView2.Items.IndexOf(Item))
                End If
            End If
            ToolStripProgressBar1.Increment(1)
        Next

        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = False
        Return exists
    End Function

    ''' <summary>
    ''' Returns the row index of every row whose name occurs more than once. Example: a, b, a, a
    ''' gives 0, 2 and 3. Contains uses ordinal equality, so "A" and "a" are not treated as repeats.
    ''' </summary>
    Function testforsamefilenames()
        Dim thesame As New List(Of Integer)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Maximum = ListView2.Items.Count
        StatusLabel.Text = "Testing for same filenames."
        StatusStrip1.Refresh()
        Dim seennames = New List(Of String)

        For Each Item As ListViewItem In ListView2.Items
            ' Empty names are left to testforemptyfilenames and never count as repeats.
            If Item.Text <> String.Empty Then
                If seennames.Contains(Item.Text) Then
                    ' seennames holds every name in ListView2 order, so IndexOf gives the first row.
                    If Not thesame.Contains(seennames.IndexOf(Item.Text)) Then thesame.Add(seennames.IndexOf(Item.Text))
                    ' Contains checks keep each index once even when a name occurs three or more
                    ' times.
                    If Not thesame.Contains(Item.Index) Then thesame.Add(Item.Index)
                End If
            End If
            ' Empty names are added too, so positions in seennames stay equal to row indexes.
            seennames.Add(Item.Text)
            ToolStripProgressBar1.Increment(1)
        Next

        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = False
        Return thesame
    End Function

    ''' <summary>
    ''' Returns the row index of every preview name that is an empty string. Example: names a, "", b
    ''' give a list holding just 1.
    ''' </summary>
    Function testforemptyfilenames()
        Dim empties As New List(Of Integer)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = True
        ToolStripProgressBar1.Maximum = ListView2.Items.Count

        StatusLabel.Text = "Testing for empty names."
        StatusStrip1.Refresh()
        For Each Item In ListView2.Items
            If Item.Text = String.Empty Then
                empties.Add(ListView2.Items.IndexOf(Item))
            End If
            ToolStripProgressBar1.Increment(1)
        Next
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Visible = False
        Return empties
    End Function

End Class
