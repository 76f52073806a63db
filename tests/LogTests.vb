''' <summary>The program log, in its tab and in the log file.</summary>
<Collection("UI")>
Public Class LogTests

    ''' <summary>
    ''' Renames two files to upper case with a log file named, then expects the tab and the file to
    ''' hold the same two entries in the same order, a saved copy to match them, and the clear
    ''' commands to empty the tab, reset the count and forget the file name.
    ''' </summary>
    <Fact>
    Public Sub RenamesAreLoggedInTheTabAndAppendedToTheTypedLogFile()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim log = UI.NewFolder() & "run.log"
                   f.Textbox_logfilename.Text = log
                   Dim dir = UI.NewFolder("a.txt", "b.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   f.CheckBox_filenameuppercase.Checked = True
                   f.buttonstartrename.PerformClick()
                   Dim logged = f.ListBox_log.Items.Cast(Of String).ToArray()
                   Assert.Equal(2, logged.Length)
                   ' Each entry carries the full old path, so it begins with the folder path as
                   ' typed.
                   Assert.All(logged, Sub(l) Assert.StartsWith("Renamed File [" & dir, l))
                   Assert.Equal("2 Files Processed", f.labelstatuslistboxlog.Text)
                   Dim lines = IO.File.ReadAllLines(log)
                   ' The log file opens with a two-line header, a title line and a dashed rule, so
                   ' only the lines after it are compared with the tab.
                   Assert.StartsWith("[Personal Renamer] Log Created {", lines(0))
                   Assert.StartsWith("-----", lines(1))
                   Assert.Equal(logged, lines.Skip(2).ToArray())
                   ' Save Log to File writes the whole log to the chosen file, also while the continuous log is off.
                   Personal_Renamer.My.Settings.MAINTAINLOGFILE = False
                   Dim saved = UI.NewFolder() & "saved.log"
                   f.SaveFileDialog2.FileName = saved
                   UI.Answer("Save")
                   f.buttonsavelogtofile.PerformClick()
                   Assert.Equal(logged, IO.File.ReadAllLines(saved).Skip(2).ToArray())
                   f.ClearLogFileToolStripMenuItem.PerformClick()
                   Assert.Empty(f.ListBox_log.Items)
                   Assert.Equal("0 Files Processed", f.labelstatuslistboxlog.Text)
                   f.buttonclearlogfilename.PerformClick()
                   Assert.Equal("", f.Textbox_logfilename.Text)
                   ' Either Nothing or an empty string passes here.
                   Assert.True(String.IsNullOrEmpty(Personal_Renamer.My.Settings.LOGFILENAME))
               End Sub)
    End Sub

    <Fact>
    Public Sub ALogFileThatCannotBeOpenedIsReportedInTheTab()
        UI.Run(Sub()
                   Dim f = UI.Fresh()
                   Dim log = UI.NewFolder() & "run.log"
                   ' A directory at the log path cannot be opened as a file. One file is renamed
                   ' yet two entries are expected, so the failed open adds an entry of its own
                   ' while the rename still goes through.
                   IO.Directory.CreateDirectory(log)
                   f.Textbox_logfilename.Text = log
                   Dim dir = UI.NewFolder("a.txt")
                   UI.TypeAndEnter(f.ComboBox_Source_Dir, dir)
                   f.CheckBox_filenameuppercase.Checked = True
                   f.buttonstartrename.PerformClick()
                   Assert.Equal(2, f.ListBox_log.Items.Count)
                   Assert.True(IO.File.Exists(dir & "A.txt"))
               End Sub)
    End Sub

End Class
