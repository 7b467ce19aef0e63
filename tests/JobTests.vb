''' <summary>
''' One test a job of shared/jobs.md, each through Form1 as the program creates and shows it,
''' then the rules and branches that those jobs rest on.
''' </summary>
Public Class JobTests
    Implements IDisposable

    ReadOnly Form As New Form1()

    Public Sub New()
        Form.Show()
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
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

End Class
