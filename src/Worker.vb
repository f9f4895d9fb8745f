' Builds a pair of registry script files from the form's text boxes: one adds an entry to the
' right-click menu of a folder background, and an _undo file removes that entry again. Two modes
' are chosen by radio button: a single direct entry, or a cascading parent entry with up to six
' subitems. Each mode shows its own group box and clears every field when it is selected. Clicking
' an exe text box opens a picker that fills in a path. Button7_Click then validates the fields,
' asks where to save, and writes both files line by line in step.
Imports System.IO

''' <summary>
''' The form keeps no state of its own between clicks; every handler reads or writes only the
''' controls' Text, so what the files contain is decided entirely by what the boxes hold when
''' Button7 is clicked.
''' </summary>
Public Class Worker

    ''' <summary>
    ''' Lets the user pick an .exe and puts its full path into submenu1_exe. The filter text before
    ''' the bar is what the dialog shows and the pattern after it limits the list to .exe files. On
    ''' Cancel the box keeps whatever it held.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu1_exe.Text = dialogBox.FileName
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the button is unchecked, so the If limits the work to the
    ''' newly selected mode. Every field of both groups is cleared, not just the hidden one. This
    ''' matters because Button7 prefers cas_menuname for the default file name, so leftover
    ''' cascading text would otherwise name a direct-mode file.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            box_direct.Visible = True
            box_cas.Visible = False
            direct_menuname.Text = ""
            direct_exe.Text = ""
            cas_menuname.Text = ""
            submenu1.Text = ""
            submenu2.Text = ""
            submenu3.Text = ""
            submenu4.Text = ""
            submenu5.Text = ""
            submenu6.Text = ""
            submenu1_exe.Text = ""
            submenu2_exe.Text = ""
            submenu3_exe.Text = ""
            submenu4_exe.Text = ""
            submenu5_exe.Text = ""
            submenu6_exe.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the RadioButton1 handler for cascading mode. It clears the same full set of fields
    ''' so nothing typed in direct mode is carried across.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            box_cas.Visible = True
            box_direct.Visible = False
            direct_menuname.Text = ""
            direct_exe.Text = ""
            cas_menuname.Text = ""
            submenu1.Text = ""
            submenu2.Text = ""
            submenu3.Text = ""
            submenu4.Text = ""
            submenu5.Text = ""
            submenu6.Text = ""
            submenu1_exe.Text = ""
            submenu2_exe.Text = ""
            submenu3_exe.Text = ""
            submenu4_exe.Text = ""
            submenu5_exe.Text = ""
            submenu6_exe.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Reads the fields and asks for a save path once. It then runs the branch for whichever radio
    ''' button is checked. That branch either writes the add file and its _undo twin together or
    ''' shows a message and writes nothing. If neither radio button is checked, the save dialog
    ''' still appears but no file is written.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim firstline, secondline, thirdline, fourthline, fifthline, sixthline As String
        Dim value_name As String
        Dim value_name_extra, fifthline_extra As String
        Dim translated_direct_exe, translated_submenu1, translated_submenu2, translated_submenu3, translated_submenu4, translated_submenu5, translated_submenu6 As String
        Dim count As Integer
        Dim MyStreamWriter As StreamWriter
        Dim MyStreamWriterRevert As StreamWriter
        Dim FILENAME_REG As String
        Dim FILENAME_REVERT As String
        Dim saveDialog As SaveFileDialog
        FILENAME_REG = ""
        FILENAME_REVERT = ""
        saveDialog = New SaveFileDialog

        '----ESTABLISH CONSTANTS-----------
        firstline = "Windows Registry Editor Version 5.00"
        ' Key header prefixes, completed at write time with a name and "]". A header starting with
        ' "[-" makes the registry editor delete that key, so thirdline and fifthline_extra are the
        ' removal forms of secondline and fifthline.
        secondline = "[HKEY_CLASSES_ROOT\Directory\Background\shell\"
        thirdline = "[-HKEY_CLASSES_ROOT\Directory\Background\shell\"
        ' fourthline, sixthline and value_name_extra are value-line prefixes that end with an
        ' opening quote. Each use appends the value and a closing quote, e.g. fourthline plus
        ' C:\\A.exe plus a quote gives "Icon"="C:\\A.exe".
        fourthline = """Icon""="""
        fifthline = "[HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\CommandStore\shell\"
        fifthline_extra = "[-HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\CommandStore\shell\"
        sixthline = """MUIVerb""="""
        value_name_extra = """SubCommands""="""
        ' Starts empty so the ";" join in cascading mode builds on nothing and only ever adds
        ' separators between names.
        value_name = ""

        ' The default file name follows the active mode's menu name. Because both radio handlers
        ' clear all fields, only one of the two name boxes is normally filled.
        If cas_menuname.Text <> "" Then
            saveDialog.FileName = cas_menuname.Text
        Else
            saveDialog.FileName = direct_menuname.Text
        End If

        saveDialog.Filter = "REG (*.reg) |*.reg"

        ' On Cancel both file names stay empty. Each branch below tests FILENAME_REG and shows its
        ' error message instead of writing.
        If saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FILENAME_REG = saveDialog.FileName
            ' The undo path sits beside the chosen file with _undo inserted before the extension,
            ' e.g. C:\out\Tools.reg gives C:\out\Tools_undo.reg.
            FILENAME_REVERT = Path.Combine(Path.GetDirectoryName(FILENAME_REG), Path.GetFileNameWithoutExtension(FILENAME_REG) + "_undo" + Path.GetExtension(FILENAME_REG))
        End If


        'Check if the Single radio button is checked
        If RadioButton1.Checked Then

            ' The name, the exe path and a save location are all required. The VB And evaluates
            ' all three tests, and any empty one leads to the message in the Else branch.
            If direct_menuname.Text <> "" And direct_exe.Text <> "" And FILENAME_REG <> "" Then

                ' The string constructor creates the file or overwrites an existing one, so saving
                ' twice to the same name replaces the earlier scripts.
                MyStreamWriter = New StreamWriter(FILENAME_REG)
                Try
                    MyStreamWriterRevert = New StreamWriter(FILENAME_REVERT)
                Catch
                    ' An undo file that is in use or read-only must not leave the first file held open.
                    MyStreamWriter.Close()
                    Throw
                End Try

                ' Backslashes are doubled because .reg string values treat "\" as an escape. The
                ' escaped text goes into a separate variable, so the field keeps the path as picked.
                translated_direct_exe = Replace(direct_exe.Text, "\", "\\", , -1)

                ' The add file comes out as the header line, a blank line, the menu key with an
                ' Icon value, a blank line, and the command subkey. For example, Notepad with
                ' C:\Windows\notepad.exe gives
                ' [HKEY_CLASSES_ROOT\Directory\Background\shell\Notepad] and then
                ' "Icon"="C:\\Windows\\notepad.exe".
                MyStreamWriter.WriteLine(firstline)
                MyStreamWriterRevert.WriteLine(firstline)
                MyStreamWriter.WriteLine()
                MyStreamWriterRevert.WriteLine()
                MyStreamWriter.WriteLine(secondline + direct_menuname.Text + "]")
                ' The undo file repeats every line of the add file but uses the "[-" key headers,
                ' so the two files stay line-for-line parallel while the undo one deletes the
                ' keys.
                MyStreamWriterRevert.WriteLine(thirdline + direct_menuname.Text + "]")
                MyStreamWriter.WriteLine(fourthline + translated_direct_exe + """")
                MyStreamWriterRevert.WriteLine(fourthline + translated_direct_exe + """")
                MyStreamWriter.WriteLine()
                MyStreamWriterRevert.WriteLine()
                ' The default value (@) of the command subkey is what runs when the entry is
                ' clicked. Here it is the same escaped exe path that also supplies the icon.
                MyStreamWriter.WriteLine(secondline + direct_menuname.Text + "\command]")
                MyStreamWriterRevert.WriteLine(thirdline + direct_menuname.Text + "\command]")
                MyStreamWriter.WriteLine("@=""" + translated_direct_exe + """")
                MyStreamWriterRevert.WriteLine("@=""" + translated_direct_exe + """")

                ' Both writers are closed only on this path; closing flushes the buffered lines to
                ' disk before the success message tells the user to run the files.
                MyStreamWriter.Close()
                MyStreamWriterRevert.Close()
                MsgBox("2 files have been successfully created in the chosen directory.  Double click the created .reg file to create the menu item.  To remove the entry, double click the _undo .reg file.")

            Else
                ' One message covers all three failure causes (empty name, empty exe, cancelled
                ' save), because the If above does not tell them apart.
                MsgBox("You have not entered required information or the save was cancelled.")
            End If

        End If

        'Here we begin checking the Cascading radio button
        If RadioButton2.Checked Then

            'Here we define "count" as an integer to capture information below 
            count = 0

            'Positive integer captured to denote problem with info later in the sub
            If FILENAME_REG = "" Then
                ' Any failed check sets the flag to 1 and nothing resets it. Checks can therefore
                ' run in any order, and several failures still produce one message. Only the final
                ' test reads the flag.
                count = 1
            End If


            'This establishes that the main menu name was not entered and that the sub_menu1 text box was not filled in with information
            If cas_menuname.Text = "" Or submenu1.Text = "" Or submenu1_exe.Text = "" Then
                ' The parent name and the whole first row are mandatory. That guarantees the
                ' SubCommands list built later always starts with a name and has at least one
                ' entry.
                count = 1
            End If

            'This establishes a further construct to ensure that any time a submenu field is filled in, the accompanying exe is also filled in
            If submenu2.Text = "" And submenu2_exe.Text <> "" Then
                ' Rows 2 to 6 are optional but must be filled in completely or not at all. For
                ' example, submenu3 set to Calc with an empty submenu3_exe sets the flag, while a
                ' row with both boxes empty is simply skipped.
                count = 1
            End If

            'The counterpart to the above for #2
            If submenu2.Text <> "" And submenu2_exe.Text = "" Then
                count = 1
            End If

            'Replicates same construct for the rest of the sub_menus
            If submenu3.Text = "" And submenu3_exe.Text <> "" Then
                count = 1
            End If
            If submenu3.Text <> "" And submenu3_exe.Text = "" Then
                count = 1
            End If

            If submenu4.Text = "" And submenu4_exe.Text <> "" Then
                count = 1
            End If
            If submenu4.Text <> "" And submenu4_exe.Text = "" Then
                count = 1
            End If

            If submenu5.Text = "" And submenu5_exe.Text <> "" Then
                count = 1
            End If
            If submenu5.Text <> "" And submenu5_exe.Text = "" Then
                count = 1
            End If

            If submenu6.Text = "" And submenu6_exe.Text <> "" Then
                count = 1
            End If
            If submenu6.Text <> "" And submenu6_exe.Text = "" Then
                count = 1
            End If

            ' Reached with the flag still 0 only when a save path exists and every row passed the
            ' checks above, so every written row has both a name and an exe.
            If count <> 1 Then
                MyStreamWriter = New StreamWriter(FILENAME_REG)
                Try
                    MyStreamWriterRevert = New StreamWriter(FILENAME_REVERT)
                Catch
                    ' An undo file that is in use or read-only must not leave the first file held open.
                    MyStreamWriter.Close()
                    Throw
                End Try

                'This is to translate input into reg file values (excluding quotes)
                translated_submenu1 = Replace(submenu1_exe.Text, "\", "\\", , -1)
                translated_submenu2 = Replace(submenu2_exe.Text, "\", "\\", , -1)
                translated_submenu3 = Replace(submenu3_exe.Text, "\", "\\", , -1)
                translated_submenu4 = Replace(submenu4_exe.Text, "\", "\\", , -1)
                translated_submenu5 = Replace(submenu5_exe.Text, "\", "\\", , -1)
                translated_submenu6 = Replace(submenu6_exe.Text, "\", "\\", , -1)

                MyStreamWriter.WriteLine(firstline)
                MyStreamWriterRevert.WriteLine(firstline)
                MyStreamWriter.WriteLine()
                MyStreamWriterRevert.WriteLine()
                ' The parent key has no command of its own. Its MUIVerb value supplies the label
                ' shown in the menu, and the SubCommands line that follows lists the subitems to
                ' show beneath it.
                MyStreamWriter.WriteLine(secondline + cas_menuname.Text + "]")
                MyStreamWriterRevert.WriteLine(thirdline + cas_menuname.Text + "]")
                MyStreamWriter.WriteLine(sixthline + cas_menuname.Text + """")
                MyStreamWriterRevert.WriteLine(sixthline + cas_menuname.Text + """")

                'Begin constructing the value_name line with their submenu names.  
                If submenu1.Text <> "" Then
                    value_name = submenu1.Text
                End If

                If submenu2.Text <> "" Then
                    ' Names are joined in row order with empty rows skipped, e.g. Paint in row 1,
                    ' row 2 empty and Calc in row 3 give Paint;Calc.
                    value_name = value_name + ";" + submenu2.Text
                End If

                If submenu3.Text <> "" Then
                    value_name = value_name + ";" + submenu3.Text
                End If

                If submenu4.Text <> "" Then
                    value_name = value_name + ";" + submenu4.Text
                End If

                If submenu5.Text <> "" Then
                    value_name = value_name + ";" + submenu5.Text
                End If

                If submenu6.Text <> "" Then
                    value_name = value_name + ";" + submenu6.Text
                End If

                ' Wraps the joined names as a value line, so Paint;Calc becomes
                ' "SubCommands"="Paint;Calc". Each listed name must match a key written under
                ' CommandStore\shell below.
                value_name = value_name_extra + value_name + """"

                MyStreamWriter.WriteLine(value_name)
                MyStreamWriterRevert.WriteLine(value_name)

                MyStreamWriter.WriteLine()
                MyStreamWriterRevert.WriteLine()

                'With submenu1
                If submenu1.Text <> "" Then
                    MyStreamWriter.WriteLine(fifthline + submenu1.Text + "]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu1.Text + "]")
                    ' The submenu text is written unescaped here but is also used as the key name,
                    ' so the label and the name in SubCommands always match.
                    MyStreamWriter.WriteLine("@=""" + submenu1.Text + """")
                    MyStreamWriterRevert.WriteLine("@=""" + submenu1.Text + """")
                    MyStreamWriter.WriteLine(fourthline + translated_submenu1 + """")
                    MyStreamWriterRevert.WriteLine(fourthline + translated_submenu1 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                    ' The undo file deletes this command subkey and the subitem key itself through
                    ' the "[-" form of the same paths.
                    MyStreamWriter.WriteLine(fifthline + submenu1.Text + "\command]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu1.Text + "\command]")
                    MyStreamWriter.WriteLine("@=""" + translated_submenu1 + """")
                    MyStreamWriterRevert.WriteLine("@=""" + translated_submenu1 + """")
                    ' Blank lines separate key blocks so each subitem's keys read as one group in
                    ' both files.
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                End If


                'All other submenus
                If submenu2.Text <> "" Then
                    MyStreamWriter.WriteLine(fifthline + submenu2.Text + "]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu2.Text + "]")
                    MyStreamWriter.WriteLine("@=""" + submenu2.Text + """")
                    MyStreamWriterRevert.WriteLine("@=""" + submenu2.Text + """")
                    MyStreamWriter.WriteLine(fourthline + translated_submenu2 + """")
                    MyStreamWriterRevert.WriteLine(fourthline + translated_submenu2 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                    MyStreamWriter.WriteLine(fifthline + submenu2.Text + "\command]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu2.Text + "\command]")
                    MyStreamWriter.WriteLine("@=""" + translated_submenu2 + """")
                    MyStreamWriterRevert.WriteLine("@=""" + translated_submenu2 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                End If

                If submenu3.Text <> "" Then
                    MyStreamWriter.WriteLine(fifthline + submenu3.Text + "]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu3.Text + "]")
                    MyStreamWriter.WriteLine("@=""" + submenu3.Text + """")
                    MyStreamWriterRevert.WriteLine("@=""" + submenu3.Text + """")
                    MyStreamWriter.WriteLine(fourthline + translated_submenu3 + """")
                    MyStreamWriterRevert.WriteLine(fourthline + translated_submenu3 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                    MyStreamWriter.WriteLine(fifthline + submenu3.Text + "\command]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu3.Text + "\command]")
                    MyStreamWriter.WriteLine("@=""" + translated_submenu3 + """")
                    MyStreamWriterRevert.WriteLine("@=""" + translated_submenu3 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                End If

                If submenu4.Text <> "" Then
                    MyStreamWriter.WriteLine(fifthline + submenu4.Text + "]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu4.Text + "]")
                    MyStreamWriter.WriteLine("@=""" + submenu4.Text + """")
                    MyStreamWriterRevert.WriteLine("@=""" + submenu4.Text + """")
                    MyStreamWriter.WriteLine(fourthline + translated_submenu4 + """")
                    MyStreamWriterRevert.WriteLine(fourthline + translated_submenu4 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                    MyStreamWriter.WriteLine(fifthline + submenu4.Text + "\command]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu4.Text + "\command]")
                    MyStreamWriter.WriteLine("@=""" + translated_submenu4 + """")
                    MyStreamWriterRevert.WriteLine("@=""" + translated_submenu4 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                End If

                If submenu5.Text <> "" Then
                    MyStreamWriter.WriteLine(fifthline + submenu5.Text + "]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu5.Text + "]")
                    MyStreamWriter.WriteLine("@=""" + submenu5.Text + """")
                    MyStreamWriterRevert.WriteLine("@=""" + submenu5.Text + """")
                    MyStreamWriter.WriteLine(fourthline + translated_submenu5 + """")
                    MyStreamWriterRevert.WriteLine(fourthline + translated_submenu5 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                    MyStreamWriter.WriteLine(fifthline + submenu5.Text + "\command]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu5.Text + "\command]")
                    MyStreamWriter.WriteLine("@=""" + translated_submenu5 + """")
                    MyStreamWriterRevert.WriteLine("@=""" + translated_submenu5 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                End If

                If submenu6.Text <> "" Then
                    MyStreamWriter.WriteLine(fifthline + submenu6.Text + "]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu6.Text + "]")
                    MyStreamWriter.WriteLine("@=""" + submenu6.Text + """")
                    MyStreamWriterRevert.WriteLine("@=""" + submenu6.Text + """")
                    MyStreamWriter.WriteLine(fourthline + translated_submenu6 + """")
                    MyStreamWriterRevert.WriteLine(fourthline + translated_submenu6 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                    MyStreamWriter.WriteLine(fifthline + submenu6.Text + "\command]")
                    MyStreamWriterRevert.WriteLine(fifthline_extra + submenu6.Text + "\command]")
                    MyStreamWriter.WriteLine("@=""" + translated_submenu6 + """")
                    MyStreamWriterRevert.WriteLine("@=""" + translated_submenu6 + """")
                    MyStreamWriter.WriteLine()
                    MyStreamWriterRevert.WriteLine()
                End If


                ' Closing both writers flushes their buffers; the files are complete only after
                ' these two calls.
                MyStreamWriter.Close()
                MyStreamWriterRevert.Close()

                MsgBox("2 files have been successfully created in the chosen directory.  Double click the created .reg file to create the menu item.  To remove the entry, double click the _undo .reg file.")
            Else
                ' Covers any failed validation, including a cancelled save, without saying which
                ' check failed.
                MsgBox("Information above is incomplete or the save was cancelled.")
            End If


        End If

    End Sub

    ''' <summary>
    ''' Picks an .exe for the direct-mode path box; on Cancel the existing text is kept.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            direct_exe.Text = dialogBox.FileName
        End If
    End Sub

    ''' <summary>
    ''' Clears the fields of both modes but leaves the radio buttons and the visible group box as
    ''' they are, so the form stays in the current mode.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        direct_menuname.Text = ""
        direct_exe.Text = ""
        cas_menuname.Text = ""
        submenu1.Text = ""
        submenu2.Text = ""
        submenu3.Text = ""
        submenu4.Text = ""
        submenu5.Text = ""
        submenu6.Text = ""
        submenu1_exe.Text = ""
        submenu2_exe.Text = ""
        submenu3_exe.Text = ""
        submenu4_exe.Text = ""
        submenu5_exe.Text = ""
        submenu6_exe.Text = ""
    End Sub

    ''' <summary>
    ''' Clicking the direct-mode path box opens the .exe picker straight away, so the path is
    ''' normally chosen rather than typed, though the box can still be edited.
    ''' </summary>
    Private Sub direct_exe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles direct_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            direct_exe.Text = dialogBox.FileName
        End If
    End Sub

#Region "Cascading additions"

    ''' <summary>
    ''' Runs after this form has closed and closes the MainMenu form reached through My.Forms as
    ''' well.
    ''' </summary>
    Private Sub Worker_Close(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        My.Forms.MainMenu.Close()
    End Sub

    ''' <summary>
    ''' Clicking the first row's exe box opens the picker; on Cancel the previous path is kept.
    ''' </summary>
    Private Sub submenu1_exe_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles submenu1_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu1_exe.Text = dialogBox.FileName
        End If

    End Sub

    ''' <summary>
    ''' Same picker for row 2. A path chosen without a name makes Button7's validation reject the
    ''' save.
    ''' </summary>
    Private Sub submenu2_exe_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles submenu2_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu2_exe.Text = dialogBox.FileName
        End If

    End Sub

    ''' <summary>
    ''' Same picker for row 3; the row counts as used only if its name box is also filled.
    ''' </summary>
    Private Sub submenu3_exe_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles submenu3_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu3_exe.Text = dialogBox.FileName
        End If

    End Sub

    ''' <summary>
    ''' Same picker for row 4, writing the chosen path into submenu4_exe.
    ''' </summary>
    Private Sub submenu4_exe_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles submenu4_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu4_exe.Text = dialogBox.FileName
        End If

    End Sub

    ''' <summary>
    ''' Same picker for row 5, writing the chosen path into submenu5_exe.
    ''' </summary>
    Private Sub submenu5_exe_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles submenu5_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu5_exe.Text = dialogBox.FileName
        End If

    End Sub

    ''' <summary>
    ''' Same picker for row 6, the last row that Button7 reads and writes.
    ''' </summary>
    Private Sub submenu6_exe_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles submenu6_exe.Click
        Dim dialogBox As New OpenFileDialog
        dialogBox.Filter = "EXE (*.exe) |*.exe"
        If dialogBox.ShowDialog() = Windows.Forms.DialogResult.OK Then
            submenu6_exe.Text = dialogBox.FileName
        End If

    End Sub
#End Region

End Class
