Imports System.IO
Imports OfficialDemos
Imports TV3Demo
Imports TV3DemoPlugin.Plugins

Public Class LauncherTests

    <Fact>
    Public Sub ConfigListsAdaptersModesHardwareAndScenes()
        ' No Using here: closing the launcher ends the process, so the form is only hidden.
        Dim f As New frmConfig()
        f.Show()
        Try
            Dim screen As Screen = Screen.AllScreens(0)
            Assert.Equal(Screen.AllScreens.Length, Find(Of ComboBox)(f, "lstAdapters").Items.Count)
            ' The first screen's current mode must be preselected as width x height x bits, e.g.
            ' "1024x768x32".
            Assert.Equal(screen.Bounds.Width & "x" & screen.Bounds.Height & "x" & screen.BitsPerPixel,
                         CStr(Find(Of ComboBox)(f, "lstResolutions").SelectedItem))
            ' The test machine offers no pixel shaders, so the info text reports it.
            Assert.Contains("No pixel shader support!", Find(Of RichTextBox)(f, "rtbInfo").Text)
            ' Sorted ordinally so that the check does not depend on the order in which the scenes
            ' are listed.
            Assert.Equal({"(Official Demos) Mesh NormalMapped with Stencil Shadows -v1.0",
                          "(Official Demos) Mesh and PRT -v1.0",
                          "(Official Demos) Mesh and Shaders -v1.0",
                          "(Official Demos) Various Particle Effects - v1.0"},
                         Find(Of ListBox)(f, "lstScenes").Items.Cast(Of String).OrderBy(Function(s) s, StringComparer.Ordinal))
        Finally
            ' Closing the launcher ends the process.
            f.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub WindowedSceneEndsWhenItsWindowIsClosed()
        Dim scene As New MeshNormalMapped()
        ' RunScene returns only when the scene ends, so this timer, polling every 200 ms, ends it
        ' by closing every render window it finds.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms.OfType(Of frmRender).ToArray()
                                       form.Close()
                                   Next
                               End Sub
        ' Passed as the started action, the timer begins after the engine and search path are set,
        ' just before the scene runs.
        RunScene(scene, True, "", Sub() timer.Start())
        timer.Dispose()

        ' Releasing the scene leaves its meshes null.
        Assert.Null(scene.Troll)
        Assert.Null(scene.Floor)
        Assert.Empty(Application.OpenForms.OfType(Of frmRender).Where(Function(form) form.Visible))
        ' debug.txt in the startup folder logs the init mode and each media file looked up, with
        ' "(found)" when it exists.
        Dim sDebug As String = File.ReadAllText(Path.Combine(Application.StartupPath, "debug.txt"))
        Assert.Contains("Init3DWindowed", sDebug)
        Assert.Contains("Troll.TVM (found)", sDebug)
        Assert.Contains("flat_normalmap.jpg (found)", sDebug)
    End Sub

    <Fact>
    Public Sub ParticlesEndAfterTheirDurationsInFullScreen()
        Dim scene As New Particles()
        Dim clock As Stopwatch = Stopwatch.StartNew()
        ' Two systems of half a second each: the first at a position, the second with none.
        InFolderWithParticles("<System name=""fire.tvp"" duration=""0.5"" position=""0,1.5,-2"" />" &
                              "<System name=""smoke.tvp"" duration=""0.5"" />",
                              Sub() RunScene(scene, False, "640x480x32"))

        ' PluginComplete shows that the scene finished on its own rather than being closed.
        Assert.True(scene.PluginComplete)
        ' The title takes three seconds; the second system's half second is counted in full.
        Assert.InRange(clock.Elapsed.TotalSeconds, 3.5, 30)
        Dim sDebug As String = File.ReadAllText(Path.Combine(Application.StartupPath, "debug.txt"))
        Assert.Contains("Init3DFullscreen: 640x480x32", sDebug)
        Assert.Contains("fire.tvp (found)", sDebug)
        Assert.Contains("smoke.tvp (found)", sDebug)
    End Sub

    <Fact>
    Public Sub ParticlesWithAMalformedPositionEndTheScene()
        Dim scene As New Particles()
        ' The position has two values instead of three; with a 60-second duration, this fault is
        ' expected to end the scene.
        InFolderWithParticles("<System name=""fire.tvp"" duration=""60"" position=""0,1.5"" />",
                              Sub() RunScene(scene, True, ""))

        Assert.True(scene.PluginComplete)
    End Sub

    ''' <summary>Runs a scene as the launcher does: engine, search path, scene, release.</summary>
    Private Shared Sub RunScene(ByVal scene As ITV3DemoPlugin, ByVal bWindowed As Boolean, ByVal sResolution As String, Optional ByVal started As Action = Nothing)
        DemoFramework.Init(bWindowed, sResolution, True)
        DemoFramework.SetAppPath()
        If started IsNot Nothing Then started()
        DemoFramework.RunScene(scene)
        DemoFramework.Cleanup()
    End Sub

    ''' <summary>Runs the action in a new working folder holding media/particlesystems/particles.xml.</summary>
    Private Shared Sub InFolderWithParticles(ByVal sSystems As String, ByVal action As Action)
        ' The scene reads media/particlesystems/particles.xml relative to the working folder,
        ' hence the folder switch below.
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(sFolder, "media", "particlesystems"))
        File.WriteAllText(Path.Combine(sFolder, "media", "particlesystems", "particles.xml"), "<ParticleDemo>" & sSystems & "</ParticleDemo>")
        Dim sOld As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = sFolder
        Try
            action()
        Finally
            Environment.CurrentDirectory = sOld
            ' The folder is deleted only after the old working folder is restored, since Windows
            ' will not delete a process's current folder.
            Directory.Delete(sFolder, True)
        End Try
    End Sub

End Class
