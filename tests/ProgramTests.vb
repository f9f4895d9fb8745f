Imports System.IO
Imports WindowsApplication1.Tests.UserSession

''' <summary>
''' One test for each thing the program does, run through its start, MainMenu and Worker as a user would,
''' then the rules and error paths that these rest on.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' Every text field on Worker across both modes, so tests can fill them all with "x" and then
    ''' check that each was emptied.
    ''' </summary>
    Private Shared ReadOnly Fields As String() = {"direct_menuname", "direct_exe", "cas_menuname",
        "submenu1", "submenu2", "submenu3", "submenu4", "submenu5", "submenu6",
        "submenu1_exe", "submenu2_exe", "submenu3_exe", "submenu4_exe", "submenu5_exe", "submenu6_exe"}
    ''' <summary>
    ''' The exact text of the message box shown after each successful save; a save that shows any
    ''' other text fails the comparison.
    ''' </summary>
    Private Const Created As String = "2 files have been successfully created in the chosen directory.  Double click the created .reg file to create the menu item.  To remove the entry, double click the _undo .reg file."
    ''' <summary>
    ''' The registry key the menu is written under; each undo file repeats the same key with "-"
    ''' inside the bracket, which in .reg syntax deletes the key.
    ''' </summary>
    Private Const Shell As String = "HKEY_CLASSES_ROOT\Directory\Background\shell\Tools"
    ''' <summary>
    ''' Ends in a backslash so a sub-command name can be appended directly, e.g. Store &amp; "Edit".
    ''' </summary>
    Private Const Store As String = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\CommandStore\shell\"

    ''' <summary>
    ''' Each test gets its own instance, so Folder is a fresh temporary folder and the answer queue
    ''' starts empty.
    ''' </summary>
    Private ReadOnly session As New UserSession

    ''' <summary>Sets each field named in "name=value;name=value".</summary>
    Private Shared Sub Fill(worker As Form, entries As String)
        ' Empty pieces from a trailing or doubled ";" are dropped, and each entry splits only at
        ' its first "=". For example, "direct_menuname=Tools;direct_exe=C:\a.exe" sets two fields;
        ' an entry without "=" throws at parts(1).
        For Each entry In entries.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts = entry.Split({"="c}, 2)
            Named(Of TextBox)(worker, parts(0)).Text = parts(1)
        Next
    End Sub

    Private Shared Sub Choose(worker As Form, mode As String)
        ' Single throws unless exactly one radio button carries that text, and Click raises the
        ' click event rather than setting Checked.
        Click(Find(Of RadioButton)(worker).Single(Function(r) r.Text = mode))
    End Sub

    Private Shared Sub Press(worker As Form, caption As String)
        Click(Find(Of Button)(worker).Single(Function(b) b.Text = caption))
    End Sub

    ''' <summary>
    ''' Reads a file from the session folder, which is where every queued save answer points the
    ''' dialog.
    ''' </summary>
    Private Function Lines(name As String) As String()
        Return File.ReadAllLines(Path.Combine(session.Folder, name))
    End Function

    <Fact>
    Public Sub StartOpensMainMenuThenWorkerWithItsArt()
        session.Run(
            Sub(worker)
                Assert.IsType(Of MainMenu)(session.Main)
                Assert.IsType(Of Worker)(worker)
                ' The expected caption, an icon that differs from a new Form's default, and a
                ' 402×138 image together show that Worker loaded its own resources.
                Assert.Equal("Your Menu 1.0", worker.Text)
                Using blank As New Form
                    Assert.NotSame(blank.Icon, worker.Icon)
                End Using
                Assert.StartsWith("Choose Single or Cascading", Named(Of Label)(worker, "Label5").Text)
                Assert.Equal(New Size(402, 138), Named(Of PictureBox)(worker, "PictureBox2").Image.Size)
            End Sub)
    End Sub

    <Theory>
    <InlineData("Single", "box_direct", "box_cas")>
    <InlineData("Cascading", "box_cas", "box_direct")>
    Public Sub ChoosingAModeShowsItsBoxAndEmptiesEveryField(mode As String, shown As String, hidden As String)
        session.Run(
            Sub(worker)
                ' Every field gets "x" first, so an empty field afterwards can only come from
                ' choosing the mode.
                Fill(worker, String.Join(";", Fields.Select(Function(f) f & "=x")))
                Choose(worker, mode)
                Assert.True(Named(Of GroupBox)(worker, shown).Visible)
                Assert.False(Named(Of GroupBox)(worker, hidden).Visible)
                Assert.All(Fields, Sub(f) Assert.Equal("", Named(Of TextBox)(worker, f).Text))
            End Sub)
    End Sub

    <Theory>
    <InlineData("direct_exe")>
    <InlineData("submenu1_exe")>
    <InlineData("submenu2_exe")>
    <InlineData("submenu3_exe")>
    <InlineData("submenu4_exe")>
    <InlineData("submenu5_exe")>
    <InlineData("submenu6_exe")>
    Public Sub ClickingAProgramFieldPicksTheProgram(field As String)
        ' Creates a real file for the Open dialog to pick; its content is never read.
        File.WriteAllText(Path.Combine(session.Folder, "a.exe"), "")
        ' The first click's dialog is answered with Open and a.exe. The second click's dialog is
        ' cancelled, and the field must still hold the earlier path.
        session.Answer("Open", "a.exe")
        session.Answer("Cancel")
        session.Run(
            Sub(worker)
                Dim box = Named(Of TextBox)(worker, field)
                Click(box)
                Assert.Equal(Path.Combine(session.Folder, "a.exe"), box.Text)
                Click(box)
                Assert.Equal(Path.Combine(session.Folder, "a.exe"), box.Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' Generates twice with the same fields, saving as Tools.reg, then as Again.reg: both saves offer
    ''' the menu name, say the files are made and write the same files, and the program field keeps
    ''' the path as it was typed.
    ''' </summary>
    Private Sub GenerateTwice(mode As String, entries As String, field As String, picked As String)
        ' Answers are consumed in the order the dialogs appear: a save dialog, then the
        ' confirmation box, twice. Run fails if any answer is left over.
        session.Answer("Save", "Tools.reg")
        session.Answer("OK")
        session.Answer("Save", "Again.reg")
        session.Answer("OK")
        session.Run(
            Sub(worker)
                Choose(worker, mode)
                Fill(worker, entries)
                Press(worker, "Generate REG file")
                Press(worker, "Generate REG file")
                ' The field still shows single backslashes, so the doubling seen in the file is
                ' applied to a copy.
                Assert.Equal(picked, Named(Of TextBox)(worker, field).Text)
            End Sub)
        ' Both save dialogs offer the menu name as the file name, even after a file was already
        ' written.
        Assert.Equal({"Tools", "Tools"}, session.Offered)
        Assert.Equal({Created, Created}, session.Messages)
        ' Identical files from the two saves show that generating changes nothing the next
        ' generation depends on.
        Assert.Equal(Lines("Tools.reg"), Lines("Again.reg"))
        Assert.Equal(Lines("Tools_undo.reg"), Lines("Again_undo.reg"))
    End Sub

    <Fact>
    Public Sub GeneratingASingleMenuWritesItAndItsUndoTheSameEachTime()
        GenerateTwice("Single", "direct_menuname=Tools;direct_exe=C:\Tools\a.exe", "direct_exe", "C:\Tools\a.exe")
        ' The same lines are checked with and without "-", once for the menu file and once for its
        ' undo file; paths have their backslashes doubled, as .reg strings require.
        For Each undo In {"", "-"}
            Assert.Equal({"Windows Registry Editor Version 5.00", "", "[" & undo & Shell & "]", """Icon""=""C:\\Tools\\a.exe""", "",
                "[" & undo & Shell & "\command]", "@=""C:\\Tools\\a.exe"""}, Lines(If(undo = "", "Tools.reg", "Tools_undo.reg")))
        Next
    End Sub

    <Fact>
    Public Sub GeneratingACascadingMenuWritesEachSubCommandTheSameEachTime()
        ' Sub-commands 1 and 3 are filled and 2 is left empty, so SubCommands must read
        ' "Edit;View" with the gap skipped.
        GenerateTwice("Cascading", "cas_menuname=Tools;submenu1=Edit;submenu1_exe=C:\e.exe;submenu3=View;submenu3_exe=C:\v.exe", "submenu3_exe", "C:\v.exe")
        For Each undo In {"", "-"}
            ' Each sub-command gets a CommandStore key holding its name and icon, plus a command
            ' key holding the program path. Every block ends in a blank line.
            Assert.Equal({"Windows Registry Editor Version 5.00", "", "[" & undo & Shell & "]",
                """MUIVerb""=""Tools""", """SubCommands""=""Edit;View""", "",
                "[" & undo & Store & "Edit]", "@=""Edit""", """Icon""=""C:\\e.exe""", "",
                "[" & undo & Store & "Edit\command]", "@=""C:\\e.exe""", "",
                "[" & undo & Store & "View]", "@=""View""", """Icon""=""C:\\v.exe""", "",
                "[" & undo & Store & "View\command]", "@=""C:\\v.exe""", ""}, Lines(If(undo = "", "Tools.reg", "Tools_undo.reg")))
        Next
    End Sub

    ''' <summary>An undo file held by another program stops the save, and the menu file is not left open.</summary>
    <Theory>
    <InlineData("Single", "direct_menuname=Tools;direct_exe=C:\a.exe")>
    <InlineData("Cascading", "cas_menuname=Tools;submenu1=Edit;submenu1_exe=C:\e.exe")>
    Public Sub AnUndoFileInUseLeavesTheMenuFileFree(mode As String, entries As String)
        session.Answer("Save", "Tools.reg")
        session.Run(
            Sub(worker)
                Choose(worker, mode)
                Fill(worker, entries)
                ' Holding the undo file with FileShare.None makes writing it fail. Click goes
                ' through reflection, so the IOException arrives wrapped in
                ' TargetInvocationException.
                Using inUse As New FileStream(Path.Combine(session.Folder, "Tools_undo.reg"), FileMode.Create, FileAccess.Write, FileShare.None)
                    Assert.IsType(Of IOException)(Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Press(worker, "Generate REG file")).InnerException)
                End Using
                ' Opening Tools.reg with FileShare.None succeeds only if the program released its
                ' handle after the failure.
                File.Open(Path.Combine(session.Folder, "Tools.reg"), FileMode.Open, FileAccess.ReadWrite, FileShare.None).Close()
            End Sub)
    End Sub

    ''' <summary>
    ''' A missing name or program, a sub-command with only one of the two, or a cancelled save: the
    ''' mode's message, and no file.
    ''' </summary>
    <Theory>
    <InlineData("Single", "direct_exe=C:\a.exe", "Save")>
    <InlineData("Single", "direct_menuname=Tools", "Save")>
    <InlineData("Single", "direct_menuname=Tools;direct_exe=C:\a.exe", "Cancel")>
    <InlineData("Cascading", "submenu1=Edit;submenu1_exe=C:\e.exe", "Save")>
    <InlineData("Cascading", "cas_menuname=Tools;submenu1=Edit", "Save")>
    <InlineData("Cascading", "cas_menuname=Tools;submenu1=Edit;submenu1_exe=C:\e.exe;submenu4=Extra", "Save")>
    <InlineData("Cascading", "cas_menuname=Tools;submenu1=Edit;submenu1_exe=C:\e.exe;submenu6_exe=C:\x.exe", "Save")>
    <InlineData("Cascading", "cas_menuname=Tools;submenu1=Edit;submenu1_exe=C:\e.exe", "Cancel")>
    Public Sub AnIncompleteMenuWritesNoFile(mode As String, entries As String, button As String)
        ' Because Run fails on unused answers, every case requires the save dialog to open before
        ' the message box, even when fields are missing.
        session.Answer(button, "Tools.reg")
        session.Answer("OK")
        session.Run(
            Sub(worker)
                Choose(worker, mode)
                Fill(worker, entries)
                Press(worker, "Generate REG file")
            End Sub)
        ' Exactly one message box appears, and its wording depends on the mode.
        Assert.Equal({If(mode = "Single", "You have not entered required information or the save was cancelled.",
            "Information above is incomplete or the save was cancelled.")}, session.Messages)
        ' Not even a partial menu file may be left behind.
        Assert.Empty(Directory.GetFiles(session.Folder))
    End Sub

    <Fact>
    Public Sub ClearEntriesEmptiesEveryFieldAndKeepsTheMode()
        session.Run(
            Sub(worker)
                Choose(worker, "Cascading")
                Fill(worker, String.Join(";", Fields.Select(Function(f) f & "=x")))
                Press(worker, "Clear Entries")
                Assert.All(Fields, Sub(f) Assert.Equal("", Named(Of TextBox)(worker, f).Text))
                ' Clearing keeps Cascading selected and its box visible, unlike choosing a mode,
                ' which empties the fields through the radio button.
                Assert.True(Find(Of RadioButton)(worker).Single(Function(r) r.Text = "Cascading").Checked)
                Assert.True(Named(Of GroupBox)(worker, "box_cas").Visible)
            End Sub)
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub ClosingEitherWindowEndsTheProgram(closeMainMenu As Boolean)
        ' Run fails after 60 seconds unless the program's thread ends, so each case proves that
        ' closing that one window ends the whole program.
        session.Run(Sub(worker) Call If(closeMainMenu, session.Main, worker).Close())
        Assert.True(session.Main.IsDisposed)
    End Sub
End Class
