' Restores a saved rename setup from a plain text file into Form1's controls and lists, plus one
' interval on Form2. The file is read top to bottom in a fixed order: a first line holding
' PRSAVEDATA, then the Filter, Source Dir and Destination Dir sections found by searching for
' their header lines, then a FORM1SETTINGS block of key=value lines with two bracketed list
' sections, ending at EndForm1. The saved file names under Source Dir, together with the user's
' answer, decide how usefilesinlistview1 is set before Populate_listbox1 is called.
' autopopulatelistbox2 is held False during the load. Every path, including errors, ends at one
' label that closes the reader, restores the flag and calls Populate_listbox2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "        Rename Section"
    ''' <summary>
    ''' Loads settings from filenametoopen and returns nothing; runtime errors are not raised to the
    ''' caller but handled at finishload. Because settingsreader and currentline are Object, their
    ''' members and Like tests are resolved at run time.
    ''' </summary>
    Private Sub loadallrenamesettings(ByVal filenametoopen As String)
        ' Starts as Nothing and is assigned only when the file exists, which is how finishload
        ' knows whether there is a reader to close.
        Dim settingsreader As Object
        ' Holds the line last read and becomes Nothing at the end of the file, which every header
        ' search and the settings loop treat as a stop.
        Dim currentline As Object
        ' Collects the names in the Source Dir section whose files still exist in the saved source
        ' directory; repeated names are kept as they appear.
        Dim savedfilenames As New List(Of String)
        ' Any runtime error jumps straight to finishload. Examples are a line without "=", a number
        ' CDec cannot convert, or a date CDate cannot parse. Settings applied before the error stay
        ' in place, and finishload closes the file and tells the user. Each search for a header also
        ' ends at the end of the file.
        On Error GoTo finishload
        ' When the file is missing, none of the controls below are cleared; only the message and
        ' the finishload steps run.
        If My.Computer.FileSystem.FileExists(filenametoopen) Then
            ' The lists are emptied before reading so that list sections later in the file fill
            ' empty boxes instead of adding to old entries.
            ListView1.Items.Clear()
            ListView2.Items.Clear()
            ListBox_Replacechars1.Items.Clear()
            ListBox_replacementextensions.Items.Clear()
            ' Held False while the controls are filled, and set back to True at finishload.
            ' finishload runs after a normal finish, after an error, and after both format messages.
            autopopulatelistbox2 = False
            ' Emptied so that a load which stops early does not leave the previous setup's
            ' directories showing.
            ComboBox_Source_Dir.Text = String.Empty
            ComboBox_Destination_dir.Text = String.Empty
            ' OpenTextFileReader returns a StreamReader, whose ReadLine gives Nothing once the end
            ' of the file is reached.
            settingsreader = My.Computer.FileSystem.OpenTextFileReader(filenametoopen)
            ' Only the first line is tested for the marker. A star on each side of the Like
            ' pattern matches PRSAVEDATA anywhere in the line, so a line such as [PRSAVEDATA]
            ' passes.
            currentline = settingsreader.ReadLine()
            If currentline Like "*PRSAVEDATA*" Then
                ' Any line containing Filter ends the search, so the first such line wins even if
                ' it is not meant as the header.
                Do Until currentline Like "*Filter*" Or currentline Is Nothing
                    currentline = settingsreader.ReadLine()
                Loop
                ' The filter value is expected on the line directly after the header.
                currentline = settingsreader.ReadLine()
                ' When this line does not start with FText=, it stays in currentline and is the
                ' first line the Source Dir search below tests.
                If currentline Like "FText=*" Then
                    ' Index (1) is all the text after the first "=", so "FText=a=b" gives "a=b".
                    ' A line with no "=" makes the index fail and jumps to finishload.
                    ComboBox_SourceDir_Wildcard.Text = Split(currentline, "=", 2)(1)
                End If
                'Source Dir------------------
                Do Until currentline Like "*Source Dir*" Or currentline Is Nothing
                    'Loop until we get to then next field
                    currentline = settingsreader.ReadLine()
                Loop
                ' The source directory comes from the line directly after the Source Dir header:
                ' everything after that line's first "=".
                currentline = settingsreader.ReadLine()
                '-------------------------Initialize sourcedir as line after
                Dim sourcedirsetting As String = Split(currentline, "=", 2)(1)
                ' Set True here, then set again on each branch below just before Populate_listbox1
                ' is called.
                usefilesinlistview1 = True
                ComboBox_Source_Dir.Text = sourcedirsetting
                'Has to be before populatelistbox1 or there will be no files to check
                Do Until currentline Like "*Destination Dir*" Or currentline Is Nothing
                    '-----------Check if file exists------------
                    If Not currentline = Nothing And Not currentline = String.Empty And My.Computer.FileSystem.FileExists(sourcedirsetting & Split(currentline, "=")(0)) Then
                        ' The key before the first "=" is joined to the source directory with no
                        ' separator added, so the directory text must already end in one. For
                        ' example, directory D:\pics\ and the line a.jpg=x check D:\pics\a.jpg.
                        ' Lines whose file no longer exists are dropped without a message.
                        savedfilenames.Add(Split(currentline, "=")(0))
                    End If
                    'Loop until we get to then next field
                    currentline = settingsreader.ReadLine()
                Loop
                ' The question is asked only when at least one saved file still exists. With none,
                ' the list is built without asking.
                If savedfilenames.Count > 0 Then
                    If MsgBox("Would you like to load saved file list.", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        'Only clear items if user wants to load previos
                        ListView1.Items.Clear()
                        ' The two-string overload of Items.Add takes the text and an image key, so
                        ' each name becomes both the item's text and its image key.
                        For Each itm In savedfilenames
                            ListView1.Items.Add(itm, itm)
                        Next
                        ' True only on this branch, after ListView1 has been reduced to the saved
                        ' names alone.
                        usefilesinlistview1 = True
                        Populate_listbox1()
                    Else
                        'Load file based on choices
                        usefilesinlistview1 = False
                        Populate_listbox1()
                    End If
                Else
                    ' Reached when no saved file still exists, and gives the same setting as
                    ' answering No.
                    usefilesinlistview1 = False
                    Populate_listbox1()
                End If
                ' The header search stopped on the Destination Dir line itself, so this read moves
                ' on to the line holding its value.
                currentline = settingsreader.ReadLine()
                ' As with the source directory, everything after the first "=" is kept, including
                ' any further "=".
                Dim destinationdirsetting As String = Split(currentline, "=", 2)(1)
                ComboBox_Destination_dir.Text = destinationdirsetting

                'Start of Form1 settings------------------------------------------------------------------
                currentline = settingsreader.ReadLine()
                If currentline Like "*FORM1SETTINGS*" Then
                    currentline = settingsreader.ReadLine()
                    ' Split has no limit here, so the button text is only the part between the
                    ' first and a second "=".
                    buttoncopyormove.Text = Split(currentline, "=")(1)
                    currentline = settingsreader.ReadLine()
                    ' These two lines are read by position, not by key. The copy or move text
                    ' comes first, then the interval. NumericUpDown.Value throws when the number
                    ' is outside the control's Minimum and Maximum, which also ends up at finishload.
                    Form2.NumericUpDownmonitorsourcedirtick.Value = CDec(Split(currentline, "=")(1))
                    currentline = settingsreader.ReadLine()
                    ' A line with no "=" gives the whole line as its key, which is how the list
                    ' headers such as [LISTBOXREPLACE1] are matched below.
                    Dim settingkey As Object = Split(currentline, "=")(0)
                    ' EndForm1 anywhere in a line ends the block, and no line after it is read.
                    Do Until currentline Like "*EndForm1*" Or currentline Is Nothing
                        ' Each key is compared as a whole string against the Case labels. A key
                        ' that matches no label is skipped without a message, so unknown settings
                        ' in the file do no harm.
                        Select Case settingkey
                            Case Is = "CheckBox_filenamelowercase"
                                ' Only the exact text True checks the box. False, true or an empty
                                ' value all leave it unchecked, and every other check box in this
                                ' loop follows the same rule.
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_filenamelowercase.Checked = True
                                Else
                                    CheckBox_filenamelowercase.Checked = False
                                End If
                            Case Is = "CheckBox_filenameuppercase"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_filenameuppercase.Checked = True
                                Else
                                    CheckBox_filenameuppercase.Checked = False
                                End If
                            Case Is = "CheckBox_removeallletters"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_removeallletters.Checked = True
                                Else
                                    CheckBox_removeallletters.Checked = False
                                End If
                            Case Is = "CheckBox_removeallnumbers"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_removeallnumbers.Checked = True
                                Else
                                    CheckBox_removeallnumbers.Checked = False
                                End If
                            Case Is = "CheckBox_removeallspaces"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_removeallspaces.Checked = True
                                Else
                                    CheckBox_removeallspaces.Checked = False
                                End If
                            Case Is = "CheckBox_removeallsymbols"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_removeallsymbols.Checked = True
                                Else
                                    CheckBox_removeallsymbols.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimleft"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimleft.Checked = True
                                Else
                                    Checkbox_filetrimleft.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimleft2"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimleft2.Checked = True
                                Else
                                    Checkbox_filetrimleft2.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimright"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimright.Checked = True
                                Else
                                    Checkbox_filetrimright.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimright2"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimright2.Checked = True
                                Else
                                    Checkbox_filetrimright2.Checked = False
                                End If
                            Case Is = "NumericUpDown_trimleft"
                                ' The trim counts are set through Value: under Mono a NumericUpDown
                                ' that still shows its first value of 0 ignores the first Text it is
                                ' given. The other numbers are assigned as text.
                                NumericUpDown_trimleft.Value = CDec(Split(currentline, "=")(1))
                            Case Is = "NumericUpDown_trimright"
                                NumericUpDown_trimright.Value = CDec(Split(currentline, "=")(1))
                            Case Is = "CheckBox_conslettercase"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_conslettercase.Checked = True
                                Else
                                    CheckBox_conslettercase.Checked = False
                                End If
                            Case Is = "CheckBox_conslettercase2"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_conslettercase2.Checked = True
                                Else
                                    CheckBox_conslettercase2.Checked = False
                                End If
                            Case Is = "CheckBox_addspace1"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_addspace1.Checked = True
                                Else
                                    CheckBox_addspace1.Checked = False
                                End If
                            Case Is = "CheckBox_addspace2"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_addspace2.Checked = True
                                Else
                                    CheckBox_addspace2.Checked = False
                                End If
                            Case Is = "CheckBox_custombeginningstring"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_custombeginningstring.Checked = True
                                Else
                                    CheckBox_custombeginningstring.Checked = False
                                End If
                            Case Is = "TextBox_Beginning_String"
                                ' With no split limit, only the text up to a second "=" is kept,
                                ' so TextBox_Beginning_String=a=b sets the text to a.
                                TextBox_Beginning_String.Text = Split(currentline, "=")(1)
                            Case Is = "CheckBox_useconsnumsb4file"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_useconsnumsb4file.Checked = True
                                Else
                                    CheckBox_useconsnumsb4file.Checked = False
                                End If
                            Case Is = "CheckBox_useconslettersb4file"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_useconslettersb4file.Checked = True
                                Else
                                    CheckBox_useconslettersb4file.Checked = False
                                End If
                            Case Is = "NumericUpDown_beginconsecwithnum1"
                                ' Assigned as Text, so no CDec conversion runs here, and a value
                                ' that is not a number raises no error at this point.
                                NumericUpDown_beginconsecwithnum1.Text = Split(currentline, "=")(1)
                            Case Is = "NumericUpDown_padbeginningnums"
                                NumericUpDown_padbeginningnums.Text = Split(currentline, "=")(1)

                            Case Is = "CheckBox_customendstring"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_customendstring.Checked = True
                                Else
                                    CheckBox_customendstring.Checked = False
                                End If
                            Case Is = "TextBox_End_String"
                                ' Split the same way as the beginning string, so anything after a
                                ' second "=" is lost.
                                TextBox_End_String.Text = Split(currentline, "=")(1)
                            Case Is = "CheckBox_useconsnumsafterfile"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_useconsnumsafterfile.Checked = True
                                Else
                                    CheckBox_useconsnumsafterfile.Checked = False
                                End If
                            Case Is = "CheckBox_useconslettersafterfile"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_useconslettersafterfile.Checked = True
                                Else
                                    CheckBox_useconslettersafterfile.Checked = False
                                End If
                            Case Is = "NumericUpDown_beginconsecwithnum2"
                                NumericUpDown_beginconsecwithnum2.Text = Split(currentline, "=")(1)
                            Case Is = "NumericUpDown_padendingnums"
                                NumericUpDown_padendingnums.Text = Split(currentline, "=")(1)
                            Case Is = "CheckBox_replaceentirefilename"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_replaceentirefilename.Checked = True
                                Else
                                    CheckBox_replaceentirefilename.Checked = False
                                End If
                            Case Is = "CheckBox_splitfilename"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_splitfilename.Checked = True
                                Else
                                    CheckBox_splitfilename.Checked = False
                                End If
                            Case Is = "TextBox_stringsplitchar"
                                ' The limit of 2 keeps "=" inside the value. For the line
                                ' TextBox_stringsplitchar== the two parts are
                                ' TextBox_stringsplitchar and =, so the split character becomes
                                ' "=".
                                TextBox_stringsplitchar.Text = Split(currentline, "=", 2)(1)
                            Case Is = "TextBox_splitstringitems"
                                ' No limit here, so the items text stops at a second "=".
                                TextBox_splitstringitems.Text = Split(currentline, "=")(1)
                            Case Is = "TextBox_newdelimeter"
                                TextBox_newdelimeter.Text = Split(currentline, "=", 2)(1)
                            Case Is = "CheckBox_internalfilechanges"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_internalfilechanges.Checked = True
                                Else
                                    CheckBox_internalfilechanges.Checked = False
                                End If
                            Case Is = "TextBox_findinfile"
                                ' The find and replace texts keep every "=" after the first, so
                                ' TextBox_findinfile=x=y searches for x=y.
                                TextBox_findinfile.Text = Split(currentline, "=", 2)(1)
                            Case Is = "TextBox_replaceinfile"
                                TextBox_replaceinfile.Text = Split(currentline, "=", 2)(1)
                            ' The header must be the whole line, brackets included. Its items
                            ' follow one per line, up to the end marker.
                            Case Is = "[LISTBOXREPLACE1]"
                                'Create loop for listbox here
                                Dim listitemline As String = settingsreader.ReadLine
                                ' Each line is added exactly as read, blank lines included. The
                                ' marker is matched anywhere in a line, and the marker line itself
                                ' is not added.
                                Do Until listitemline Like "*ENDLISTBOXREPLACE1*" 'Until the end contanier is found
                                    ListBox_Replacechars1.Items.Add(listitemline)
                                    listitemline = settingsreader.ReadLine
                                Loop
                            ' Same layout as the first list, filling the replacement extensions
                            ' list up to the ENDLISTBOXREPLACE2 line.
                            Case Is = "[LISTBOXREPLACE2]"
                                Dim listitemline As String = settingsreader.ReadLine
                                Do Until listitemline Like "*ENDLISTBOXREPLACE2*" 'Until the end contanier is found
                                    ListBox_replacementextensions.Items.Add(listitemline)
                                    listitemline = settingsreader.ReadLine
                                Loop

                            Case Is = "Checkbox_filetrimleft"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimleft.Checked = True
                                Else
                                    Checkbox_filetrimleft.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimleft2"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimleft2.Checked = True
                                Else
                                    Checkbox_filetrimleft2.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimright"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimright.Checked = True
                                Else
                                    Checkbox_filetrimright.Checked = False
                                End If
                            Case Is = "Checkbox_filetrimright2"
                                If Split(currentline, "=")(1) = "True" Then
                                    Checkbox_filetrimright2.Checked = True
                                Else
                                    Checkbox_filetrimright2.Checked = False
                                End If
                            Case Is = "NumericUpDown_trimleft"
                                NumericUpDown_trimleft.Text = Split(currentline, "=")(1)
                            Case Is = "NumericUpDown_trimright"
                                NumericUpDown_trimright.Text = Split(currentline, "=")(1)

                            Case Is = "NumericUpDown_trimstart"
                                ' CDec reads the text using the current culture, so a decimal
                                ' written with a different separator can fail and end the load at
                                ' finishload.
                                NumericUpDown_trimstart.Value = CDec(Split(currentline, "=")(1))
                            Case Is = "NumericUpDown_trimstart2"
                                NumericUpDown_trimstart2.Value = CDec(Split(currentline, "=")(1))
                            Case Is = "CheckBox_applyfileattributes"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_applyfileattributes.Checked = True
                                Else
                                    CheckBox_applyfileattributes.Checked = False
                                End If
                            Case Is = "CheckBox_fileattributehide"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_fileattributehide.Checked = True
                                Else
                                    CheckBox_fileattributehide.Checked = False
                                End If
                            Case Is = "CheckBox_fileattributereadonly"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_fileattributereadonly.Checked = True
                                Else
                                    CheckBox_fileattributereadonly.Checked = False
                                End If
                            Case Is = "DateTimePicker_filecreated"
                                ' CDate reads the date using the current culture's format. The
                                ' picker also rejects a date outside its MinDate to MaxDate range,
                                ' and either failure ends the load.
                                DateTimePicker_filecreated.Value = CDate(Split(currentline, "=")(1))
                            Case Is = "DateTimePicker_filemodified"
                                DateTimePicker_filemodified.Value = CDate(Split(currentline, "=")(1))
                            Case Is = "CheckBox_filecreateddate"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_filecreateddate.Checked = True
                                Else
                                    CheckBox_filecreateddate.Checked = False
                                End If
                            Case Is = "CheckBox_filemodifieddate"
                                If Split(currentline, "=")(1) = "True" Then
                                    CheckBox_filemodifieddate.Checked = True
                                Else
                                    CheckBox_filemodifieddate.Checked = False
                                End If

                        End Select
                        ' The next line is read at the bottom of the loop so that the Do Until
                        ' test sees it. At the end of the file currentline is Nothing and the loop
                        ' stops at its next test.
                        currentline = settingsreader.ReadLine()
                        settingkey = Split(currentline, "=")(0)
                    Loop
                End If
                ' On a normal finish the reader is closed here and again at finishload; closing an
                ' already closed StreamReader does nothing.
                settingsreader.Close()
                ListView1.Focus()
                ' Called while autopopulatelistbox2 is still False. finishload calls it once more
                ' after the flag has been set back.
                Populate_listbox2()
            Else 'This is for checking to see if this file is formated correctly if not tell the user of this fact and dont try to laod the file
                ' Reached only when the first line lacks PRSAVEDATA. The lists and directory boxes
                ' were already cleared above, so the form is left empty.
                settingsreader.Close()
                MsgBox("File Format is incorrect Renamer Cannot read this file." & vbCr & filenametoopen, MsgBoxStyle.Critical)
            End If
        Else
            ' The reader is never opened on this path, so finishload has no reader to close.
            MsgBox("File not found." & vbCr & filenametoopen, MsgBoxStyle.Critical)
        End If

' Every path falls through to this label. After an error, execution resumes here with Err still
' holding that error.
finishload:
        If settingsreader IsNot Nothing Then settingsreader.Close()
        ' Err.Number is nonzero only when this label was reached by the error jump, so the normal
        ' path and the two message paths show no alert.
        If Err.Number <> 0 Then Alert("Settings File Error", "Renamer could not read all of this file; the settings after the bad line were not loaded." & vbCr & filenametoopen)
        autopopulatelistbox2 = True
        ' When ListView1 is still empty, for example after a missing file or an error before the
        ' file list step, Populate_listbox1 is called again.
        If ListView1.Items.Count < 1 Then
            Populate_listbox1()
        End If
        ' Runs on every path through finishload, including after an error part way through the file.
        Populate_listbox2()
    End Sub
#End Region
End Class
