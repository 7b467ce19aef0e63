''' <summary>
''' One test for each thing a user does with the program, each through Form1 as the program
''' creates and shows it, then the rules and branches that those rest on.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Header and Footer are the exact text that Button9 puts around the generated lines. Every
    ''' line ends in vbCrLf, so plain concatenation matches TextBox1.Text.
    ''' </summary>
    Const Header As String = "@Echo Off" & vbCrLf & "Echo (C)2009 Drag 'N' Code v1.4 - Auto Generated Batch Code" & vbCrLf & "Echo." & vbCrLf & "Echo Press CTRL+C to abort or" & vbCrLf & "Pause" & vbCrLf
    Const Footer As String = "Echo." & vbCrLf & "Echo Done." & vbCrLf & "Echo." & vbCrLf & "Pause" & vbCrLf
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test and disposes it afterwards, so every
    ''' test gets a fresh Form1, folder and Shown list.
    ''' </summary>
    ReadOnly Form As New Form1()
    ''' <summary>
    ''' Dispose deletes this random temp folder recursively, which also removes any Output.bat, mark
    ''' file or bin scripts a test creates.
    ''' </summary>
    ReadOnly Dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    ReadOnly FilePath As String = Path.Combine(Dir, "a file.txt")
    ReadOnly FolderPath As String = Directory.CreateDirectory(Path.Combine(Dir, "a folder")).FullName
    ''' <summary>The path that a Save As dialog is answered with; Nothing cancels it.</summary>
    Dim SaveAs As String
    ''' <summary>The title and text of each message box that was answered.</summary>
    ReadOnly Shown As New List(Of String)
    ''' <summary>
    ''' The timer keeps ticking while a form is still closing. HashSet.Add returns False for a form
    ''' already seen, so each modal form is answered once.
    ''' </summary>
    ReadOnly Answered As New HashSet(Of Form)

    ''' <summary>
    ''' The file must exist before it is dropped. DoEvents processes the messages that Show queued
    ''' before a test raises events on the form.
    ''' </summary>
    Public Sub New()
        File.WriteAllText(FilePath, "")
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Directory.Delete(Dir, True)
    End Sub

    ''' <summary>Raises a drag of the data on the list and then its drop, as a user's drag does.</summary>
    Private Function Drop(data As DataObject) As DragDropEffects
        ' The same args object goes to both handlers, so whatever Effect the DragEnter handler
        ' sets is the one returned.
        Dim e As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(Form.ListBox1, "OnDragEnter", e)
        Raise(Form.ListBox1, "OnDragDrop", e)
        Return e.Effect
    End Function

    Private Shared Sub Raise(control As Control, name As String, e As EventArgs)
        ' The OnX methods are protected, so they are called through reflection. A wrong name makes
        ' GetMethod return Nothing and Invoke throw.
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Clicks, and answers each modal form that the click opens while it runs.</summary>
    Private Sub Answering(click As Action)
        ' The click blocks inside ShowDialog, but the dialog's own message loop still runs the
        ' Tick handler. The Using block disposes the timer once the click returns, so no answers
        ' come after it.
        Using Answerer As New Timer With {.Interval = 100}
            AddHandler Answerer.Tick, AddressOf Answer
            Answerer.Start()
            click()
        End Using
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        ' ToArray copies the collection first, because closing a form changes OpenForms during the
        ' loop.
        For Each Modal As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Modal Is Form OrElse Not Answered.Add(Modal) Then Continue For
            If Modal.Text = "Save As" AndAlso SaveAs IsNot Nothing Then
                ' The file name box is found by its default text "Output". BeginInvoke posts the
                ' Save click, so it runs from the dialog's loop after this Tick handler returns.
                Modal.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = "Output").Text = SaveAs
                Modal.BeginInvoke(New Action(AddressOf Modal.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick))
            ElseIf Modal.Text = "Save As" Then
                ' With SaveAs left as Nothing, closing the dialog cancels the save.
                Modal.Close()
            Else
                ' A message box: its text is Mono's own field, and its first button is OK.
                Shown.Add(Modal.Text & ": " & CStr(Modal.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Modal)))
                Modal.Controls.OfType(Of Button)().First().PerformClick()
            End If
        Next
    End Sub

    ''' <summary>Generates the code for the file and saves it as a .bat in the test's folder.</summary>
    Private Function Save() As String
        ' SaveAs is set before the click, so Answer finds it when the dialog opens. The return
        ' value is this same path.
        SaveAs = Path.Combine(Dir, "Output.bat")
        ' Save only works once there is code to write, so one file is dropped and the code is
        ' generated first.
        Drop(New DataObject(DataFormats.FileDrop, {FilePath}))
        Form.Button9.PerformClick()
        Answering(AddressOf Form.Button1.PerformClick)
        Return SaveAs
    End Function

    Private Shared Sub MakeExecutable(script As String, text As String)
        ' The shebang line and LF endings let the shell run the file. Waiting for chmod makes sure
        ' the file is executable before the test uses it.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & text & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
    End Sub

    <Fact>
    Public Sub Start()
        Assert.True(Form.Visible)
        Assert.Equal("Drag 'N' Code v1.4", Form.Text)
        Assert.Contains("Generate My Code!", Form.Label1.Text)
        Assert.Equal(New Drawing.Size(70, 59), Form.PictureBox1.Image.Size)
        Assert.True(Form.Button9.Enabled)
        Assert.False(Form.Button1.Enabled Or Form.Button2.Enabled Or Form.Button3.Enabled)
        Assert.Equal("About", Form.Menu.MenuItems(0).MenuItems(0).Text)
    End Sub

    <Fact>
    Public Sub DropAddsFilesAndFoldersInOrderAndRefusesOtherData()
        ' A file drop is accepted with duplicates kept, and text data is refused. The list ends up
        ' holding three entries in drop order.
        Assert.Equal(DragDropEffects.All, Drop(New DataObject(DataFormats.FileDrop, {FilePath, FolderPath, FilePath})))
        Assert.Equal(DragDropEffects.None, Drop(New DataObject(DataFormats.Text, FilePath)))
        Assert.Equal({FilePath, FolderPath, FilePath}, Form.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ClearListEmptiesTheListAndKeepsTheCode()
        Drop(New DataObject(DataFormats.FileDrop, {FilePath}))
        Form.Button9.PerformClick()
        Dim Code As String = Form.TextBox1.Text
        Form.DeleteItem.PerformClick()
        Assert.Empty(Form.ListBox1.Items)
        ' Clearing the list leaves the generated text untouched.
        Assert.Equal(Code, Form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub GenerateWritesALineAPathForEachOperation()
        Drop(New DataObject(DataFormats.FileDrop, {FilePath, FolderPath}))
        Dim Lines As New Dictionary(Of RadioButton, String) From {
            {Form.RadioRen, "Ren ""{0}"" ""Filename.ext"""}, {Form.RadioDel, "Del ""{0}"""},
            {Form.RadioRd, "Rd ""{0}"""}, {Form.RadioCall, "Call ""{0}"""},
            {Form.RadioStart, "Start """" /d""{0}"" ""Filename.ext"""}, {Form.RadioNote, "Notepad ""{0}"""},
            {Form.RadioQuotes, """{0}"""}, {Form.RadioRaw, "{0}"}, {Form.RadioCopy, "Copy ""{0}"" ""Filename.ext"""}}
        ' Each operation yields one line per path, in list order. For example, RadioDel gives Del
        ' "<Dir>/a file.txt", then the folder line, between Header and Footer.
        For Each Operation In Lines
            Operation.Key.Checked = True
            Form.Button9.PerformClick()
            Assert.Equal(Header & String.Format(Operation.Value, FilePath) & vbCrLf & String.Format(Operation.Value, FolderPath) & vbCrLf & Footer, Form.TextBox1.Text)
        Next
        Assert.True(Form.Button1.Enabled)
    End Sub

    <Fact>
    Public Sub GenerateLeavesOutHeaderAndFooterOnlyWithProCode()
        ' With an empty list, the output is only Header and Footer.
        Form.Button9.PerformClick()
        Assert.Equal(Header & Footer, Form.TextBox1.Text)
        Drop(New DataObject(DataFormats.FileDrop, {FilePath}))
        Form.CheckBox1.Checked = True
        Form.Button9.PerformClick()
        ' With Pro Code checked, only the lines are written. The Copy line shows that Copy is the
        ' operation selected from the start.
        Assert.Equal("Copy """ & FilePath & """ ""Filename.ext""" & vbCrLf, Form.TextBox1.Text)
        Form.CheckBox1.Checked = False
        Form.Button9.PerformClick()
        Assert.StartsWith(Header, Form.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheCodeOverAnyFileOfThatNameAndEnablesEditAndRun()
        ' The 1000 x's are longer than the code, so an exact match proves the file was replaced,
        ' not just written over at its start.
        File.WriteAllText(Path.Combine(Dir, "Output.bat"), New String("x"c, 1000))
        Dim Saved As String = Save()
        Assert.Equal(Form.TextBox1.Text, File.ReadAllText(Saved))
        Assert.Contains("Save .Bat File: """ & Saved & """ has been Saved.", Shown)
        Assert.True(Form.Button2.Enabled And Form.Button3.Enabled)
    End Sub

    <Fact>
    Public Sub SaveToALockedFileShowsTheErrorAndKeepsEditAndRunDisabled()
        ' FileShare.None holds the file, so the save fails. The form then shows the runtime's
        ' sharing-violation message.
        Using Lock As New FileStream(Path.Combine(Dir, "Output.bat"), FileMode.Create, FileAccess.Write, FileShare.None)
            Save()
        End Using
        Assert.Contains("Sharing violation on path " & Path.Combine(Dir, "Output.bat"), Shown.Last())
        Assert.DoesNotContain(Shown, Function(s) s.Contains("has been Saved."))
        Assert.False(Form.Button2.Enabled Or Form.Button3.Enabled)
    End Sub

    <Fact>
    Public Sub SaveCancelledWritesNothingAndKeepsEditAndRunDisabled()
        ' Nothing is dropped and SaveAs stays Nothing, so the dialog is cancelled. An empty Shown
        ' means no message box appeared either.
        Form.Button9.PerformClick()
        Answering(AddressOf Form.Button1.PerformClick)
        Assert.Empty(Directory.GetFiles(Dir, "*.bat"))
        Assert.Empty(Shown)
        Assert.False(Form.Button2.Enabled Or Form.Button3.Enabled)
    End Sub

    <Fact>
    Public Sub EditStartsNotepadWithTheSavedFileAndWaitsForIt()
        Dim Saved As String = Save()
        Dim Bin As String = Directory.CreateDirectory(Path.Combine(Dir, "bin")).FullName
        Dim Mark As String = Path.Combine(Dir, "mark")
        ' The fake Notepad sleeps, then writes its arguments to Mark. Reading Mark right after the
        ' click only works if Button3 waited for the process to exit.
        MakeExecutable(Path.Combine(Bin, "Notepad"), "sleep 1; echo ""$*"" > """ & Mark & """")
        Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' ":" is the Unix PATH separator. Putting Bin first makes this script the Notepad that
        ' gets found.
        Environment.SetEnvironmentVariable("PATH", Bin & ":" & OldPath)
        Try
            Form.Button3.PerformClick()
        Finally
            ' PATH is restored even if the click throws.
            Environment.SetEnvironmentVariable("PATH", OldPath)
        End Try
        Assert.Equal(Saved & vbLf, File.ReadAllText(Mark))
    End Sub

    <Fact>
    Public Sub RunStartsTheSavedFileAndWaitsForIt()
        Dim Saved As String = Save()
        Dim Mark As String = Path.Combine(Dir, "mark")
        ' The saved batch file is replaced with a shell script, so running it leaves an observable
        ' mark.
        MakeExecutable(Saved, "sleep 1; echo ran > """ & Mark & """")
        Form.Button2.PerformClick()
        Assert.Equal("ran" & vbLf, File.ReadAllText(Mark))
    End Sub

    <Fact>
    Public Sub AboutFromTheMenuAndTheTitleShowsTheVersion()
        Answering(AddressOf Form.MenuItem3.PerformClick)
        ' Label3 has no public way to click it, so its OnClick is raised through reflection. It
        ' opens the same About box as the menu.
        Answering(Sub() Raise(Form.Label3, "OnClick", EventArgs.Empty))
        Assert.Equal(2, Shown.Count)
        Assert.All(Shown, Sub(s) Assert.StartsWith("About This Program: Drag 'N' Code v1.4 [Release Build]" & vbCrLf, s))
    End Sub

    <Fact>
    Public Sub QuitEndsTheMessageLoop()
        Dim Late As Boolean = False
        ' Quit clicks Button8 after 100 ms. Fallback closes the form after 10 s, so the test
        ' cannot hang, and it sets Late to show that Button8 did not end the loop.
        Using Quit As New Timer With {.Interval = 100}, Fallback As New Timer With {.Interval = 10000}
            AddHandler Quit.Tick, Sub()
                                      Quit.Stop()
                                      Form.Button8.PerformClick()
                                  End Sub
            AddHandler Fallback.Tick, Sub()
                                          Late = True
                                          Form.Close()
                                      End Sub
            Quit.Start()
            Fallback.Start()
            ' Application.Run returns only when the form's message loop ends.
            Application.Run(Form)
        End Using
        Assert.False(Late)
    End Sub

End Class
