Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts the program through its own entry point, on a thread of its own as a fresh process would
''' have, opens Worker from MainMenu and plays the user. Under Xvfb no window is active, so a Timer
''' finds each dialog as the last of Application.OpenForms and gives it the next queued answer.
''' </summary>
Friend Class UserSession
    Private ReadOnly answers As New Queue(Of String())
    Private failure As Exception

    ''' <summary>The start form, as the program opened it.</summary>
    Public Main As Form
    ''' <summary>The text of each message box, in the order shown.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The file name that each file dialog offered as it opened.</summary>
    Public ReadOnly Offered As New List(Of String)
    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>Queues the answer to the next dialog: the button to click, and for a file dialog the
    ''' file name, in Folder, to type first.</summary>
    Public Sub Answer(button As String, Optional file As String = Nothing)
        answers.Enqueue({button, file})
    End Sub

    Public Sub Run(script As Action(Of Form))
        Dim thread As New Thread(Sub() Start(script))
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        If Not thread.Join(60000) Then
            ' Ends the program's windows, so that the tests after this one start clean.
            For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                open.BeginInvoke(New MethodInvoker(AddressOf open.Dispose))
            Next
            thread.Join(10000)
            Assert.Fail("the program did not end")
        End If
        If failure IsNot Nothing Then Throw New Exception("the session failed", failure)
        Assert.Empty(answers)
    End Sub

    Private Sub Start(script As Action(Of Form))
        ' Mono fires no timer again while its own Tick runs, so the dialogs get a timer of their own.
        Dim scriptTimer As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim dialogTimer As New System.Windows.Forms.Timer With {.Interval = 50}
        Dim answered As Form = Nothing
        AddHandler scriptTimer.Tick,
            Sub()
                If Application.OpenForms.Count = 0 Then Return
                scriptTimer.Stop()
                Main = Application.OpenForms(0)
                Dim worker As Form = Nothing
                Try
                    Assert.Single(Find(Of Button)(Main)).PerformClick()
                    worker = Application.OpenForms(Application.OpenForms.Count - 1)
                    script(worker)
                Catch ex As Exception
                    failure = ex
                End Try
                ' A script that closed neither window leaves the closing to the user.
                If Not Main.IsDisposed AndAlso worker IsNot Nothing AndAlso Not worker.IsDisposed Then worker.Close()
            End Sub
        AddHandler dialogTimer.Tick,
            Sub()
                Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault()
                If top Is Nothing OrElse top Is answered OrElse top.GetType().Assembly IsNot GetType(Form).Assembly Then Return
                answered = top
                If answers.Count = 0 Then
                    failure = If(failure, New Exception("a dialog that was not expected: " & top.Text))
                    top.Close()
                Else
                    Reply(top, answers.Dequeue())
                End If
            End Sub
        scriptTimer.Start()
        dialogTimer.Start()
        Try
            GetType(Worker).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        Catch ex As Exception
            failure = ex
        End Try
        scriptTimer.Dispose()
        dialogTimer.Dispose()
        ' The process would end here, and with it every window still open.
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
    End Sub

    Private Sub Reply(dialog As Form, answer As String())
        Dim fileBox = Find(Of ComboBox)(dialog).FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
        If fileBox Is Nothing Then
            ' Mono's message box draws its text, which it keeps in this field.
            Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)))
        Else
            Offered.Add(fileBox.Text)
            If answer(1) IsNot Nothing Then fileBox.Text = Path.Combine(Folder, answer(1))
        End If
        Find(Of Button)(dialog).First(Function(b) b.Text.Replace("&", "") = answer(0)).PerformClick()
    End Sub

    ''' <summary>Every control of type T on the form, at any depth.</summary>
    Public Shared Function Find(Of T As Control)(parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each child As Control In parent.Controls
            If TypeOf child Is T Then found.Add(CType(child, T))
            found.AddRange(Find(Of T)(child))
        Next
        Return found
    End Function

    ''' <summary>The control of that name on the form.</summary>
    Public Shared Function Named(Of T As Control)(form As Form, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks the control as a user does.</summary>
    Public Shared Sub Click(target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub
End Class
