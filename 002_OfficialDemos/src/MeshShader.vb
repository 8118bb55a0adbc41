Imports RALVEVEX

''' <summary>
''' Shows the troll drawn through an effect file, standing on a normal-mapped floor and lit by a
''' point light that circles overhead.
''' </summary>
Public Class MeshShader
    Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin

    Public Troll As TVMesh
    Public Floor As TVMesh
    Public MrWiggle As TVShader

#Region "Plugin Properties"

    Public ReadOnly Property PluginName() As String Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.PluginName
        Get
            Return "(Official Demos) Mesh and Shaders -v1.0"
        End Get
    End Property
    Public ReadOnly Property PluginComplete() As Boolean Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.PluginComplete
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property PluginConfigurable() As Boolean Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.PluginConfigurable
        Get
            Return False
        End Get
    End Property

#End Region

#Region "Initialization"
    ''' <summary>
    ''' Initial Workspace configuration
    ''' </summary>
    Public Function Init(ByRef TVCore As TV3DemoPlugin.Core) As Boolean Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.Init

        ' preload textures used in this plugin
        TVCore.TextureFactory.LoadTexture("Media\Textures\flat_normalmap.jpg", "flat_normalmap.jpg")
        ' Textures are registered under short names. GetTex below looks them up by exactly these
        ' names, so both loads must run before the floor is built.
        TVCore.TextureFactory.LoadTexture("Media\Textures\flat_texture.jpg", "flat_texture.jpg")

        ' create the TV shader used for rendering
        MrWiggle = TVCore.Scene.CreateShader("MrWiggle")
        MrWiggle.CreateFromEffectFile("Media\Shaders\MrWiggle.fx")
        ' These names must match parameters declared in MrWiggle.fx, and the effect file must be
        ' loaded before they are set.
        MrWiggle.SetEffectParamFloat("Horizontal", 0.2)
        MrWiggle.SetEffectParamFloat("TimeScale", 5.0)
        MrWiggle.SetEffectParamFloat("Vertical", 3.0)

        ' build the floor (illumination makes it cool)
        Floor = TVCore.Scene.CreateMeshBuilder("Floor")
        Floor.AddFloor(TVCore.Globals.GetTex("flat_texture.jpg"), 3, 3, -3, -3)
        Floor.SetTextureEx(132, TVCore.Globals.GetTex("flat_normalmap.jpg"))
        Floor.SetColor(TVCore.Globals.RGBA(1.0, 1.0, 1.0, 1.0), True)
        ' Normals are computed after the geometry and colour are in place, because the
        ' tangent-space lighting set next depends on them.
        Floor.ComputeNormals()
        Floor.SetLightingMode(CONST_TV_LIGHTINGMODE.TV_LIGHTING_BUMPMAPPING_TANGENTSPACE)

        ' create the troll mesh
        Troll = TVCore.Scene.CreateMeshBuilder("Troll")
        Troll.LoadTVM("Media\Models\Troll\Troll.TVM", True, True)
        ' The shader is attached after LoadTVM so that it applies to the loaded geometry.
        Troll.SetShader(MrWiggle)
        Troll.SetLightingMode(CONST_TV_LIGHTINGMODE.TV_LIGHTING_MANAGED)

        ' so we have light to see stuff with
        TVCore.LightEngine.CreatePointLight(TVCore.Globals.Vector3(0, 0, 0), 1, 1, 1, 7, "DefaultPointLight", 16)
        TVCore.LightEngine.SetLightProperties(TVCore.LightEngine.GetLightFromName("DefaultPointLight"), True, True, False)
        TVCore.LightEngine.SetSpecularLighting(True)

        ' setup the camera
        TVCore.Engine.GetCamera.SetPosition(-0.4, 1.2, 2)
        ' The camera sits slightly left of and above the origin and aims at height 0.6.
        TVCore.Engine.GetCamera.SetLookAt(0, 0.6, 0)
    End Function

    ''' <summary>
    ''' Cleanup the workspace
    ''' </summary>
    Public Function Cleanup(ByRef TVCore As TV3DemoPlugin.Core) As Boolean Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.Cleanup
        Troll.Destroy()
        Troll = Nothing
        Floor.Destroy()
        Floor = Nothing
        MrWiggle.Destroy()
        MrWiggle = Nothing
        TVCore.LightEngine.DeleteLight(TVCore.LightEngine.GetLightFromName("DefaultPointLight"))
    End Function
#End Region

#Region "Render Methods"
    ''' <summary>
    ''' Pre-Render Method
    ''' </summary>
    Public Sub OnPreRender(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnPreRender
    End Sub

    ''' <summary>
    ''' Render Method
    ''' </summary>
    Public Sub OnRender(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnRender

        ' The light circles at height 2 with radius 0.7. At 0.003 radians per tick, one lap takes
        ' about 2π/0.003 ≈ 2094 ticks.
        TVCore.LightEngine.SetLightPosition(TVCore.LightEngine.GetLightFromName("DefaultPointLight"), _
        ((Math.Cos(TVCore.Engine.TickCount * 0.003)) * 0.7), 2.0, ((Math.Sin(TVCore.Engine.TickCount * 0.003)) * 0.7))

        ' alternative would be to enumerate over objects, but that doesn't work
        ' when you want to apply other effects (negatives, etc)
        TVCore.Scene.RenderAllMeshes(True)

    End Sub

    ''' <summary>
    ''' Post-Render Method
    ''' </summary>
    Public Sub OnPostRender(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnPostRender
    End Sub
#End Region

#Region "ITV3DemoPlugin.Configure"
    ''' <summary>
    ''' Configuration stuff would go here
    ''' </summary>
    Public Sub OnConfigure(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnConfigure

    End Sub

#End Region

End Class
