Imports RALVEVEX

''' <summary>
''' Shows the troll lit by precomputed radiance transfer and casting shadows onto a normal-mapped
''' floor.
''' </summary>
Public Class MeshPRT
    Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin

    Public Troll As TVMesh
    Public Floor As TVMesh

#Region "Plugin Properties"

    Public ReadOnly Property PluginName() As String Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.PluginName
        Get
            Return "(Official Demos) Mesh and PRT -v1.0"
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
        TVCore.TextureFactory.LoadTexture("Media\Textures\flat_texture.jpg", "flat_texture.jpg")

        ' build the floor (illumination makes it cool)
        Floor = TVCore.Scene.CreateMeshBuilder("Floor")
        Floor.AddFloor(TVCore.Globals.GetTex("flat_texture.jpg"), 3, 3, -3, -3)
        Floor.SetTextureEx(132, TVCore.Globals.GetTex("flat_normalmap.jpg"))
        Floor.SetColor(TVCore.Globals.RGBA(1.0, 1.0, 1.0, 1.0), True)
        Floor.ComputeNormals()
        Floor.SetLightingMode(CONST_TV_LIGHTINGMODE.TV_LIGHTING_BUMPMAPPING_TANGENTSPACE)

        ' create the troll mesh
        Troll = TVCore.Scene.CreateMeshBuilder("Troll PRT")
        ' This loads the PRT variant of the model, which the TV_LIGHTING_PRT mode set two lines
        ' below relies on.
        Troll.LoadTVM("Media\Models\Troll\Troll_PRT.TVM", True, True)
        ' Shadow casting is enabled here, but shadows only appear once FinalizeShadows runs in
        ' OnRender.
        Troll.SetShadowCast(True, True)
        Troll.SetLightingMode(CONST_TV_LIGHTINGMODE.TV_LIGHTING_PRT)

        ' so we have light to see stuff with
        TVCore.LightEngine.CreatePointLight(TVCore.Globals.Vector3(0, 0, 0), 1, 1, 1, 7, "DefaultPointLight", 16)
        TVCore.LightEngine.SetLightProperties(TVCore.LightEngine.GetLightFromName("DefaultPointLight"), True, True, False)
        ' Ambient is zero, so everything visible is lit by the single orbiting point light.
        TVCore.LightEngine.SetGlobalAmbient(0, 0, 0)
        TVCore.LightEngine.SetSpecularLighting(True)

        ' setup the camera
        TVCore.Engine.GetCamera.SetPosition(-0.4, 1.2, 2)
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

        ' The light position is recomputed every frame. It orbits with radius 0.7 at height 2 and
        ' takes about 2094 ticks per lap.
        TVCore.LightEngine.SetLightPosition(TVCore.LightEngine.GetLightFromName("DefaultPointLight"), _
        ((Math.Cos(TVCore.Engine.TickCount * 0.003)) * 0.7), 2.0, ((Math.Sin(TVCore.Engine.TickCount * 0.003)) * 0.7))

        ' Order matters. The floor and the troll must both be drawn before FinalizeShadows so the
        ' troll's shadow lands on the floor.
        Floor.Render()
        Troll.Render()
        TVCore.Scene.FinalizeShadows()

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
