''' <summary>
''' Builds one shared engine core (renderer, scene, factories, 2D drawing, physics, globals and
''' input) and runs a plugin demo through it. Init must run before RunScene, and Cleanup comes last,
''' because both of the later steps use objects that Init creates. Init picks either a form-hosted
''' window or full screen and records the resolution in the core. RunScene fades in a title card
''' showing the plugin's name. It then passes the core to the plugin and calls the plugin's
''' pre-render, render and post-render hooks around each clear and present, until the plugin reports
''' completion, the core's ForceClose is set or Escape is pressed.
''' </summary>
Public Class DemoFramework
    'do once
    Private Shared _Core As New TV3DemoPlugin.Core
    ''' <summary>
    ''' Created only in windowed mode; it stays Nothing in full screen, which Cleanup checks before
    ''' disposing it.
    ''' </summary>
    Private Shared _Render As frmRender = Nothing
    Private Shared _Windowed As Boolean = False
    ''' <summary>
    ''' Handle returned when Init creates the Arial texture font.
    ''' </summary>
    Private Shared _SysFont As Integer
    'members may be accessed from your demo in the Core object:
    'Engine, Scene, LightEngine, MaterialFactory, TextureFactory, Screen2DImmediate, Screen2DText, Physics, Globals, InputEngine and Resolution.

    Public Shared Sub SetAppPath()
        ' Drops any earlier search paths, then points both the set and added search directories at
        ' the application folder.
        _Core.Engine.ClearSearchDirectories()
        _Core.Engine.SetSearchDirectory(Application.StartupPath)
        _Core.Engine.AddSearchDirectory(Application.StartupPath)
    End Sub

    ' Fullscreen modes from MSDN:
    ' TV_WIDE_16_BY_9       16:9 aspect ratio mode. EXAMPLE: 1280 x 720, 1600 x 900, 1920 x 1080
    ' TV_WIDE_16_BY_10      16:10 aspect ratio mode. EXAMPLE: 1280 x 800, 1400 x 1050, 1920 x 1200, 1680 x 1050
    ' TV_WIDE_5_BY_3        5:3 aspect ratio mode. EXAMPLE: 800 x 480, 1280 x 768
    ' TV_STANDARD_4_BY_3    4:3 aspect ratio mode. EXAMPLE: 640 x 480, 800 x 600, 1024 x 768, 1280 x 960, 1600 x 1200, 2048 x 1536
    ' TV_STANDARD_5_BY_4    5:4 aspect ratio mode. EXAMPLE: 1280 x 1024, 2560 x 2048
    Public Shared Sub Init(ByVal bWindowed As Boolean, ByVal sResolution As String, ByVal bDisplayFPS As Boolean)
        _Core.Engine = New RALVEVEX.TVEngine()
        _Core.Engine.DisplayFPS(bDisplayFPS)
        _Core.Engine.SetDebugFile(Application.StartupPath & "\debug.txt")
        If bWindowed Then
            _Windowed = True
            _Render = New frmRender()
            _Render.DemoCore = _Core
            ' The engine renders into the picture box's handle, so the render size is read from
            ' that picture box after the form is shown.
            _Core.Engine.Init3DWindowed(_Render.picRender.Handle)
            _Render.Show()
            _Core.Resolution.Height = _Render.picRender.Height
            _Core.Resolution.Width = _Render.picRender.Width
        Else
            ' Expects three "x"-separated fields; for example "1024x768x32" splits into "1024",
            ' "768" and "32", and each string converts implicitly to the numeric argument. Input
            ' with fewer than three fields throws an index error.
            Dim arrRes As String() = Split(sResolution, "x")
            _Core.Engine.Init3DFullscreen(arrRes(0), arrRes(1), arrRes(2))
            _Core.Resolution.Height = arrRes(1)
            _Core.Resolution.Width = arrRes(0)
        End If

        ' These subsystems are created only after the engine has been initialised in one of the
        ' two modes.
        _Core.Scene = New RALVEVEX.TVScene()
        _Core.LightEngine = New RALVEVEX.TVLightEngine()
        _Core.MaterialFactory = New RALVEVEX.TVMaterialFactory()
        _Core.TextureFactory = New RALVEVEX.TVTextureFactory()
        _Core.Screen2DImmediate = New RALVEVEX.TVScreen2DImmediate()
        _Core.Screen2DText = New RALVEVEX.TVScreen2DText()
        _Core.Physics = New RALVEVEX.TVPhysics()
        _Core.Globals = New RALVEVEX.TVGlobals()
        _Core.InputEngine = New RALVEVEX.TVInputEngine
        _Core.InputEngine.Initialize(True, True)

        _SysFont = _Core.Screen2DText.TextureFont_Create("system-font", "Arial", 20, True, False, False, False)

        ' Clears and presents one frame before any scene runs.
        _Core.Engine.Clear()
        _Core.Engine.RenderToScreen()
    End Sub

    Public Shared Sub Cleanup()
        'Release all global objects
        _Core.Scene = Nothing
        _Core.LightEngine = Nothing
        _Core.MaterialFactory = Nothing
        _Core.TextureFactory = Nothing
        _Core.Screen2DImmediate = Nothing
        _Core.Screen2DText = Nothing
        _Core.Physics = Nothing
        _Core.Globals = Nothing
        _Core.InputEngine = Nothing

        ' Subsystem references are dropped before the engine releases everything, and this step
        ' assumes Init has already set Engine.
        _Core.Engine.ReleaseAll()
        _Core.Engine = Nothing

        If _Render Is Nothing = False Then
            _Render.Hide()
            _Render.Dispose()
            _Render = Nothing
        End If
    End Sub

    Public Shared Sub RunScene(ByRef pPlugin As TV3DemoPlugin.Plugins.ITV3DemoPlugin)
        Dim bForceClose As Boolean = False
        Dim iTimer As Single = 0

        'Fade in the title
        _Core.Screen2DImmediate.Load_Background("loader.jpg")

        ' Reset here so that a close request left over from an earlier plugin does not skip this
        ' one.
        _Core.ForceClose = False

        While Not (bForceClose Or _Core.ForceClose)
            _Core.Engine.Clear()

            _Core.Screen2DImmediate.Action_Begin2D()
            _Core.Screen2DImmediate.Draw_Background()
            ' The two pairs of calls draw a bar 100 pixels above the bottom edge and a short tick
            ' at x 50. Each is a dark line with a lighter line offset by one or two pixels, and
            ' iTimer serves as the alpha.
            _Core.Screen2DImmediate.Draw_Line(25, _Core.Resolution.Height - 100, _Core.Resolution.Width - 25, _Core.Resolution.Height - 100, _Core.Globals.RGBA(0.17, 0.35, 0.44, iTimer))
            _Core.Screen2DImmediate.Draw_Line(23, _Core.Resolution.Height - 101, _Core.Resolution.Width - 27, _Core.Resolution.Height - 101, _Core.Globals.RGBA(0.47, 0.68, 0.9, iTimer))

            _Core.Screen2DImmediate.Draw_Line(50, _Core.Resolution.Height - 115, 50, _Core.Resolution.Height - 90, _Core.Globals.RGBA(0.17, 0.35, 0.44, iTimer))
            _Core.Screen2DImmediate.Draw_Line(49, _Core.Resolution.Height - 117, 49, _Core.Resolution.Height - 92, _Core.Globals.RGBA(0.47, 0.68, 0.9, iTimer))
            _Core.Screen2DImmediate.Action_End2D()

            _Core.Screen2DText.Action_BeginText()
            _Core.Screen2DText.TextureFont_DrawText(pPlugin.PluginName, 55, _Core.Resolution.Height - 117, _Core.Globals.RGBA(0.5, 0.7, 1, iTimer))
            _Core.Screen2DText.Action_EndText()

            _Core.Engine.RenderToScreen()

            ' Because of the 0.001 scale, alpha reaches 1 once the elapsed values sum to 1000, for
            ' example 60 frames of about 16.7 each.
            iTimer = iTimer + _Core.Engine.AccurateTimeElapsed() * 0.001

            ' The title loop neither pumps messages nor checks Escape, so it always runs until
            ' this two-second hold finishes.
            If iTimer > 1 Then
                'Hold scene with a pretty background for 2 seconds
                System.Threading.Thread.Sleep(2000)
                bForceClose = True
            End If
        End While

        bForceClose = False
        _Core.Screen2DImmediate.Delete_Background()

        pPlugin.Init(_Core)

        ' The loop ends on whichever comes first: Escape, the core's ForceClose or the plugin's
        ' own completion flag.
        While Not (bForceClose Or _Core.ForceClose Or pPlugin.PluginComplete)
            pPlugin.OnPreRender(_Core)

            _Core.Engine.Clear()

            pPlugin.OnRender(_Core)

            _Core.Engine.RenderToScreen()

            pPlugin.OnPostRender(_Core)
            ' Full screen has no form to service, so messages are pumped only in windowed mode to
            ' keep the window responsive.
            If _Windowed Then
                Application.DoEvents()
            End If

            If _Core.InputEngine.IsKeyPressed(RALVEVEX.CONST_TV_KEY.TV_KEY_ESCAPE) Then
                bForceClose = True
            End If
        End While

        ' The plugin is cleaned up however the loop ended, while the core stays alive for another
        ' RunScene or for Cleanup.
        pPlugin.Cleanup(_Core)
    End Sub
End Class
