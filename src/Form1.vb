' Builds a Windows batch script from file paths dropped on ListBox1, then saves it and can run it
' or open it in Notepad. The radio handlers set CodeType and CheckBox1 flips ProCode; Button9
' reads both to rebuild TextBox1 from the list. Button1 writes TextBox1 to the chosen file, and
' Button2 and Button3 then reuse SaveFileDialog1.FileName, so they depend on an earlier save.
' Button9 enables Button1, and a save that does not throw enables Button2 and Button3.
Imports System.IO

Public Class Form1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Selects the command Button9 writes for each path: 1 Copy, 2 Ren, 3 Del, 4 Rd, 5 Call, 6
    ''' Start, 7 Notepad, 8 quoted path alone, 9 bare path. It starts at 1, so Copy is used until
    ''' another radio button handler runs.
    ''' </summary>
    Dim CodeType As Integer = 1
    ''' <summary>
    ''' At 0, Button9 wraps the commands in the echo header and footer; at 1 it writes only the
    ''' commands. Only CheckBox1 changes it.
    ''' </summary>
    Dim ProCode As Integer = 0
    Private Sub ListBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter
        ' Without a file drop the effect stays at its default, so the drop is refused and DragDrop
        ' does not run for other data.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All

        End If
    End Sub

    Private Sub ListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim i As Integer
            ' FileDrop yields the full path of each dropped file or folder, and each is appended
            ' in order with no check for duplicates.
            Dim DroppedItems As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())

            For i = 0 To DroppedItems.Length - 1
                Me.ListBox1.Items.Add(DroppedItems(i))

            Next
        End If

    End Sub

    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        ' Empties the whole list, not just the selection; TextBox1 keeps any script already
        ' generated.
        Me.ListBox1.Items.Clear()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' The header's Pause lets the user stop with Ctrl+C before any command runs.
        If ProCode = 0 Then
            Me.TextBox1.Text = "@Echo Off" & vbCrLf & "Echo (C)2009 Drag 'N' Code v1.4 - Auto Generated Batch Code" & vbCrLf & "Echo." & vbCrLf & "Echo Press CTRL+C to abort or" & vbCrLf & "Pause" & vbCrLf
        Else
            Me.TextBox1.Text = ""
        End If
        ' Counts from 1, so reads use i - 1; an empty list skips the loop and leaves only the
        ' header and footer, or an empty box when ProCode is 1.
        For i As Integer = 1 To ListBox1.Items.Count
            ' Example with CodeType 3 and item C:\a.txt: the line Del "C:\a.txt" is appended. A
            ' CodeType outside 1 to 9 would add nothing, but the handlers here set only those
            ' values.
            Select Case CodeType
                Case 1
                    ' Copy and Ren write the literal name Filename.ext as the second argument.
                    TextBox1.Text = TextBox1.Text & "Copy " & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & " " & ControlChars.Quote & "Filename.ext" & ControlChars.Quote & vbCrLf
                Case 2
                    TextBox1.Text = TextBox1.Text & "Ren " & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & " " & ControlChars.Quote & "Filename.ext" & ControlChars.Quote & vbCrLf
                Case 3
                    TextBox1.Text = TextBox1.Text & "Del " & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & vbCrLf
                Case 4
                    TextBox1.Text = TextBox1.Text & "Rd " & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & vbCrLf
                Case 5
                    TextBox1.Text = TextBox1.Text & "Call " & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & vbCrLf
                Case 6
                    ' The empty quoted pair is taken as the window title, so Start does not treat
                    ' the quoted /d directory as the title; Filename.ext is the program started in
                    ' that directory.
                    TextBox1.Text = TextBox1.Text & "Start " & ControlChars.Quote & ControlChars.Quote & " /d" & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & " " & ControlChars.Quote & "Filename.ext" & ControlChars.Quote & vbCrLf
                Case 7
                    TextBox1.Text = TextBox1.Text & "Notepad " & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & vbCrLf
                Case 8
                    TextBox1.Text = TextBox1.Text & ControlChars.Quote & ListBox1.Items(i - 1) & ControlChars.Quote & vbCrLf
                Case 9
                    TextBox1.Text = TextBox1.Text & ListBox1.Items(i - 1) & vbCrLf
            End Select
        Next
        If ProCode = 0 Then
            TextBox1.Text = TextBox1.Text & "Echo." & vbCrLf & "Echo Done." & vbCrLf & "Echo." & vbCrLf & "Pause" & vbCrLf
        End If
        ' Saving is offered only once a script has been built.
        Me.Button1.Enabled = True
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Application.Exit()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ShowVersionDetails()
    End Sub

    Private Sub RadioCall_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioCall.CheckedChanged
        CodeType = 5
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub RadioDel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioDel.CheckedChanged
        CodeType = 3
    End Sub

    Private Sub RadioStart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioStart.CheckedChanged
        CodeType = 6
    End Sub

    Private Sub RadioNote_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioNote.CheckedChanged
        CodeType = 7
    End Sub

    Private Sub RadioQuotes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioQuotes.CheckedChanged
        CodeType = 8
    End Sub

    Private Sub RadioCopy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioCopy.CheckedChanged
        CodeType = 1
    End Sub

    Private Sub RadioRen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRen.CheckedChanged
        CodeType = 2
    End Sub

    Private Sub RadioRaw_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRaw.CheckedChanged
        CodeType = 9
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.SaveFileDialog1.FileName = "Output"
        Me.SaveFileDialog1.Filter = "Batch files (*.bat)|*.bat"
        If (SaveFileDialog1.ShowDialog() = DialogResult.OK) Then
            Try
                ' FileMode.Create replaces any existing file; the Using block disposes the writer
                ' before the message box appears, so the text is flushed first.
                Using File As New System.IO.FileStream(Me.SaveFileDialog1.FileName, System.IO.FileMode.Create, System.IO.FileAccess.Write), Writer As New System.IO.StreamWriter(File)
                    Writer.Write(Me.TextBox1.Text)
                End Using
                MsgBox(ControlChars.Quote & Me.SaveFileDialog1.FileName & ControlChars.Quote & " has been Saved.", , "Save .Bat File")
                ' Run and edit unlock only after a write that did not throw; any exception is
                ' shown and leaves these buttons as they were.
                Me.Button2.Enabled = True
                Me.Button3.Enabled = True
            Catch exp As Exception
                MsgBox(exp.Message)
            End Try
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Process.Start opens the .bat through its shell association; WaitForExit holds this
        ' handler, and so the form, until the batch ends.
        Dim Bat As Process = System.Diagnostics.Process.Start(Me.SaveFileDialog1.FileName)
        Bat.WaitForExit()
        Bat.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        ShowVersionDetails()

    End Sub
    Private Sub ShowVersionDetails()

        MsgBox("Drag 'N' Code v1.4 [Release Build]" & vbCrLf & "Automatic Batch Code Generator" & vbCrLf & "(C)2004-2009 Brilarex Services" & vbCrLf & "Built With Microsoft.Net Technology", , "About This Program")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Passes the saved path to Notepad as its argument and waits for Notepad to close.
        Dim Bat As Process = System.Diagnostics.Process.Start("Notepad", SaveFileDialog1.FileName)
        Bat.WaitForExit()
        Bat.Close()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Flips between 0 and 1 on every change of the box.
        ProCode = 1 - ProCode
    End Sub

    Private Sub RadioRd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioRd.CheckedChanged
        ' Rd removes a directory, so this mode fits dropped folders.
        CodeType = 4
    End Sub
End Class
