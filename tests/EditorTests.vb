Imports System.IO

Public Class EditorTests

    ''' <summary>
    ''' The lines end in LF alone, and the fifth line is the closing brace, which the fault check
    ''' expects to be reported and marked.
    ''' </summary>
    Private Const Shader As String = "float Horizontal;" & vbLf &
        "float4 VS(float4 p : POSITION) : POSITION" & vbLf &
        "{" & vbLf &
        "    return p * Horizontal;" & vbLf &
        "}" & vbLf

    <Fact>
    Public Sub CompileShaderReportsSuccessFaultLineAndEmptyText()
        WithEditor(Sub(f)
                       Dim output As RichTextBox = Find(Of RichTextBox)(f, "textOutput")
                       f.txtHLSLc.Text = Shader
                       Compile(f)
                       Assert.Equal("Build Successfull.", output.Text)

                       f.txtHLSLc.Text = Shader.Replace("p * Horizontal", "p * (Horizontal")
                       Compile(f)
                       Assert.StartsWith("(5): error:", output.Text)
                       ' The caret sits at the brace, and the stub's current-line style selects
                       ' from there to the next LF, so the selection is "}".
                       Dim area As TextBox = f.txtHLSLc.ActiveTextAreaControl.TextArea
                       ' The caret on the faulty fifth line, which is marked.
                       Assert.Equal(area.Text.LastIndexOf("}"), area.SelectionStart)
                       Assert.Equal("}", area.SelectedText)

                       ' Empty text gives its own message instead of a compile attempt.
                       f.txtHLSLc.Text = ""
                       Compile(f)
                       Assert.Equal("No code to compile.", output.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesTheOpenedFileInPlaceAndNewClears()
        ' The editor opens the file named first on its command line: the test runner's one,
        ' which WithEditor makes in the test's own working folder.
        Dim sNamed As String = Environment.GetCommandLineArgs()(1)
        ' A relative name resolves against the working folder, which WithEditor switches, so the
        ' shader file lands in the new folder.
        Assert.False(Path.IsPathRooted(sNamed))
        WithEditor(Sub(f)
                       Dim status As StatusBar = Find(Of StatusBar)(f, "mainStatusBar")
                       Assert.Equal(Shader, f.txtHLSLc.Text)
                       Assert.Equal(sNamed, status.Text)

                       f.txtHLSLc.Text = Shader & "// edited" & vbLf
                       ' Menus are reached by position: File is the first menu, its fourth item
                       ' saves and its first item is New. Reordering the menus breaks these lines.
                       f.Menu.MenuItems(0).MenuItems(3).PerformClick()
                       Assert.Equal(Shader & "// edited" & vbLf, File.ReadAllText(sNamed))

                       f.Menu.MenuItems(0).MenuItems(0).PerformClick()
                       Assert.Equal("", f.txtHLSLc.Text)
                       Assert.Equal("No File ...", status.Text)
                   End Sub)
    End Sub

    Private Shared Sub Compile(ByVal f As SFxE.frmMain)
        f.Menu.MenuItems(1).MenuItems(0).PerformClick()
    End Sub

    ''' <summary>
    ''' Shows the editor in a new working folder, where the file named first on the command line
    ''' holds the shader.
    ''' </summary>
    Private Shared Sub WithEditor(ByVal action As Action(Of SFxE.frmMain))
        Dim sOld As String = Environment.CurrentDirectory
        ' The folder must be switched, and the file written, before the form is built and shown,
        ' since the form has already loaded the shader by the first assertion.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        File.WriteAllText(Environment.GetCommandLineArgs()(1), Shader)
        Try
            Using f As New SFxE.frmMain()
                f.Show()
                action(f)
            End Using
        Finally
            ' Restored in Finally so that a failing assertion does not leave later tests in the
            ' temp folder.
            Environment.CurrentDirectory = sOld
        End Try
    End Sub

End Class
