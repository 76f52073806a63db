' Saves the main form's rename settings to a plain-text file as bracketed section headers followed
' by key=value lines. The values come from this form's controls, one spinner value on Form2, and
' two My.Settings flags that decide whether the file list is included and whether a confirmation
' appears. List-box contents are written one item per line between paired start and end markers.
' The writer is closed before the optional success alert, so the file is complete by the time the
' user is told it saved.
Imports System.Timers
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.IO
Imports System.IO.Compression
Imports System.Math
Imports Microsoft.Win32


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub saveallrenamesettings(ByVal savefilename As String)

        ' Passing False for append means an existing file at this path is overwritten from the
        ' start rather than extended.
        Dim settingswriter = My.Computer.FileSystem.OpenTextFileWriter(savefilename, False)
        ' The header line is followed by three blank lines before the first section.
        settingswriter.writeline("[PRSAVEDATA]")
        settingswriter.writeline("")
        settingswriter.writeline("")
        settingswriter.writeline("")

        settingswriter.writeline("[Filter]")
        settingswriter.writeline("FText=" & ComboBox_SourceDir_Wildcard.Text)
        settingswriter.writeline("[Source Directory]")
        settingswriter.writeline("SD=" & ComboBox_Source_Dir.Text)
        ' The file names are written only when the list has items and the user setting allows it.
        ' Both conditions are always evaluated because And does not short-circuit, but the result
        ' is the same.
        If ListView1.Items.Count > 0 And My.Settings.savelistoffileswithrenamesettings = True Then
            For Each item As Object In ListView1.Items
                ' Each listed file becomes a line such as "photo.jpg=Existing". These lines sit
                ' under the Source Directory section, after the SD key and before the Destination
                ' Directory header.
                settingswriter.writeline(item.text & "=Existing")
            Next
        End If
        settingswriter.writeline("[Destination Directory]")
        settingswriter.writeline("DD=" & ComboBox_Destination_dir.Text)
        settingswriter.writeline("[FORM1SETTINGS]")
        settingswriter.writeline("MOVEORCOPY=" & buttoncopyormove.Text)
        ' This value is read from a control on Form2, so that form's state at save time is what
        ' gets stored.
        settingswriter.writeline("NumericUpDownmonitorsourcedirtick=" & Form2.NumericUpDownmonitorsourcedirtick.Value)


        ' Checkbox states are written with Boolean.ToString, which gives "True" or "False".
        settingswriter.writeline("CheckBox_filenamelowercase=" & CheckBox_filenamelowercase.Checked.ToString)
        settingswriter.writeline("CheckBox_filenameuppercase=" & CheckBox_filenameuppercase.Checked.ToString)

        settingswriter.writeline("CheckBox_replaceentirefilename=" & CheckBox_replaceentirefilename.Checked.ToString)

        settingswriter.writeline("CheckBox_removeallletters=" & CheckBox_removeallletters.Checked.ToString)
        settingswriter.writeline("CheckBox_removeallnumbers=" & CheckBox_removeallnumbers.Checked.ToString)
        settingswriter.writeline("CheckBox_removeallspaces=" & CheckBox_removeallspaces.Checked.ToString)
        settingswriter.writeline("CheckBox_removeallsymbols=" & CheckBox_removeallsymbols.Checked.ToString)
        settingswriter.writeline("CheckBox_conslettercase=" & CheckBox_conslettercase.Checked.ToString)
        settingswriter.writeline("CheckBox_conslettercase2=" & CheckBox_conslettercase2.Checked.ToString)
        settingswriter.writeline("CheckBox_addspace1=" & CheckBox_addspace1.Checked.ToString)
        settingswriter.writeline("CheckBox_addspace2=" & CheckBox_addspace2.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimleft=" & Checkbox_filetrimleft.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimleft2=" & Checkbox_filetrimleft2.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimright=" & Checkbox_filetrimright.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimright2=" & Checkbox_filetrimright2.Checked.ToString)

        ' NumericUpDown values are Decimal and are concatenated in their current-culture text
        ' form.
        settingswriter.writeline("NumericUpDown_trimleft=" & NumericUpDown_trimleft.Value)
        settingswriter.writeline("NumericUpDown_trimright=" & NumericUpDown_trimright.Value)

        settingswriter.writeline("CheckBox_custombeginningstring=" & CheckBox_custombeginningstring.Checked.ToString)
        ' The text is written verbatim after the "=". An empty box produces a key with nothing
        ' after the separator.
        settingswriter.writeline("TextBox_Beginning_String=" & TextBox_Beginning_String.Text)
        settingswriter.writeline("CheckBox_useconsnumsb4file=" & CheckBox_useconsnumsb4file.Checked.ToString)
        settingswriter.writeline("CheckBox_useconslettersb4file=" & CheckBox_useconslettersb4file.Checked.ToString)
        settingswriter.writeline("NumericUpDown_beginconsecwithnum1=" & NumericUpDown_beginconsecwithnum1.Value)
        settingswriter.writeline("NumericUpDown_padbeginningnums=" & NumericUpDown_padbeginningnums.Value)
        settingswriter.writeline("CheckBox_customendstring=" & CheckBox_customendstring.Checked.ToString)
        settingswriter.writeline("TextBox_End_String=" & TextBox_End_String.Text)
        settingswriter.writeline("CheckBox_useconsnumsafterfile=" & CheckBox_useconsnumsafterfile.Checked.ToString)
        settingswriter.writeline("CheckBox_useconslettersafterfile=" & CheckBox_useconslettersafterfile.Checked.ToString)
        settingswriter.writeline("NumericUpDown_beginconsecwithnum2=" & NumericUpDown_beginconsecwithnum2.Value)
        settingswriter.writeline("NumericUpDown_padendingnums=" & NumericUpDown_padendingnums.Value)

        settingswriter.writeline("CheckBox_splitfilename=" & CheckBox_splitfilename.Checked.ToString)
        ' The split character, the item list and the new delimiter are stored as raw strings,
        ' whatever the user typed.
        settingswriter.writeline("TextBox_stringsplitchar=" & TextBox_stringsplitchar.Text)
        settingswriter.writeline("TextBox_splitstringitems=" & TextBox_splitstringitems.Text)
        settingswriter.writeline("TextBox_newdelimeter=" & TextBox_newdelimeter.Text)


        settingswriter.writeline("CheckBox_internalfilechanges=" & CheckBox_internalfilechanges.Checked.ToString)
        settingswriter.writeline("TextBox_findinfile=" & TextBox_findinfile.Text)
        settingswriter.writeline("TextBox_replaceinfile=" & TextBox_replaceinfile.Text)

        ' The start and end markers are written only when the list has items, so an empty list
        ' leaves no block in the file.
        If ListBox_Replacechars1.Items.Count > 0 Then
            settingswriter.writeline("[LISTBOXREPLACE1]")
            For Each itm As Object In ListBox_Replacechars1.Items
                ' Each item is passed as an Object, so the writer receives its string form, one
                ' item per line.
                settingswriter.writeline(itm)
            Next
            settingswriter.writeline("[ENDLISTBOXREPLACE1]")
        End If

        If ListBox_replacementextensions.Items.Count > 0 Then
            settingswriter.writeline("[LISTBOXREPLACE2]")
            For Each itm As Object In ListBox_replacementextensions.Items
                settingswriter.writeline(itm)
            Next
            settingswriter.writeline("[ENDLISTBOXREPLACE2]")
        End If

        ' These four checkboxes and two spinners were already written above, so the file holds
        ' each of these keys twice with identical values. The two trim-start spinners that follow
        ' appear only here.
        settingswriter.writeline("Checkbox_filetrimleft=" & Checkbox_filetrimleft.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimleft2=" & Checkbox_filetrimleft2.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimright=" & Checkbox_filetrimright.Checked.ToString)
        settingswriter.writeline("Checkbox_filetrimright2=" & Checkbox_filetrimright2.Checked.ToString)
        settingswriter.writeline("NumericUpDown_trimleft=" & NumericUpDown_trimleft.Value)
        settingswriter.writeline("NumericUpDown_trimright=" & NumericUpDown_trimright.Value)
        settingswriter.writeline("NumericUpDown_trimstart=" & NumericUpDown_trimstart.Value)
        settingswriter.writeline("NumericUpDown_trimstart2=" & NumericUpDown_trimstart2.Value)
        settingswriter.writeline("CheckBox_applyfileattributes=" & CheckBox_applyfileattributes.Checked.ToString)
        settingswriter.writeline("CheckBox_fileattributereadonly=" & CheckBox_fileattributereadonly.Checked.ToString)
        settingswriter.writeline("CheckBox_fileattributehide=" & CheckBox_fileattributehide.Checked.ToString)
        ' The DateTime is turned into text with the current culture's date and time format, so the
        ' stored string depends on the machine's regional settings.
        settingswriter.writeline("DateTimePicker_filecreated=" & DateTimePicker_filecreated.Value)
        settingswriter.writeline("DateTimePicker_filemodified=" & DateTimePicker_filemodified.Value)
        settingswriter.writeline("CheckBox_filecreateddate=" & CheckBox_filecreateddate.Checked.ToString)
        settingswriter.writeline("CheckBox_filemodifieddate=" & CheckBox_filemodifieddate.Checked.ToString)

        ' This end marker closes the section that opened with the FORM1SETTINGS header, after
        ' every key and list block.
        settingswriter.writeline("[EndForm1]")

        ' Closing flushes buffered text to disk and releases the file.
        settingswriter.close()

        ' The alert is suppressed when the IMANEXPERT setting is True. Either way, the save has
        ' already finished at this point.
        If My.Settings.IMANEXPERT = False Then
            Alert("Success", savefilename & vbCr & "Has been successfuly saved.")
        End If

    End Sub
End Class
