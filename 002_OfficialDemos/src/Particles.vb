' Plays a series of particle systems listed as child elements of ParticleDemo in an XML file,
' showing each one for the seconds in its duration attribute. OnPreRender adds up elapsed time and
' raises _Next once the duration has passed. OnRender draws and updates the current system.
' OnPostRender then loads the next one, so a switch happens only after the current frame has been
' drawn. PluginComplete turns True when the list runs out or a load fails.
Imports System.Xml
Imports RALVEVEX

''' <summary>
''' Particles example
''' Displays the various particle effects that are available -
''' this plugin is designed to get ultra conservative CPU
''' usage.
''' </summary>
Public Class Particles
    Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin

#Region "Instance Variables"
    Private _XML As New System.Xml.XmlDocument
    ''' <summary>
    ''' Nothing before the first load and again after the last sibling, and that is the signal that
    ''' ends the demo.
    ''' </summary>
    Private _SystemXML As XmlElement
    Private _Particles As TVParticleSystem
    ''' <summary>
    ''' Seconds since the current system loaded, reset to 0 by LoadNextSystem.
    ''' </summary>
    Private _Timer As Single
    Private _Done As Boolean = False
    Private _Next As Boolean = False
#End Region

#Region "Plugin Properties"

    Public ReadOnly Property PluginName() As String Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.PluginName
        Get
            Return "(Official Demos) Various Particle Effects - v1.0"
        End Get
    End Property
    Public ReadOnly Property PluginComplete() As Boolean Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.PluginComplete
        Get
            Return _Done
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
        ' Not inside the Try, so a missing or malformed file throws out of Init.
        _XML.Load("media/particlesystems/particles.xml")

        ' Lets go!
        LoadNextSystem(TVCore)
    End Function

    ''' <summary>
    ''' Cleanup the workspace
    ''' </summary>
    Public Function Cleanup(ByRef TVCore As TV3DemoPlugin.Core) As Boolean Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.Cleanup
        ' Destroys every particle system in the scene, not just _Particles.
        TVCore.Scene.DestroyAllParticleSystems()
        _Particles = Nothing
    End Function
#End Region

#Region "Render Methods"
    ''' <summary>
    ''' Pre-Render Method
    ''' </summary>
    Public Sub OnPreRender(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnPreRender
        ' Elapsed time is scaled by 0.001, so 16 per frame adds 0.016 and a duration of 5 is
        ' passed after 313 frames.
        _Timer += (TVCore.Engine.AccurateTimeElapsed * 0.001)

        ' An element with no numeric duration never sets _Next, so its system stays up for good.
        If (_SystemXML IsNot Nothing AndAlso IsNumeric(_SystemXML.GetAttribute("duration"))) Then
            If (_Timer > CType(_SystemXML.GetAttribute("duration"), Single)) Then
                _Next = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Render Method
    ''' </summary>
    Public Sub OnRender(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnRender
        ' After the list runs out, _Particles still holds the last system, which keeps drawing
        ' here.
        _Particles.Render()
        _Particles.Update()
    End Sub

    ''' <summary>
    ''' Post-Render Method
    ''' </summary>
    Public Sub OnPostRender(ByRef TVCore As TV3DemoPlugin.Core) Implements TV3DemoPlugin.Plugins.ITV3DemoPlugin.OnPostRender
        If _Next Then LoadNextSystem(TVCore)

        ' Nothing here means NextSibling went past the last element, or the root had no children.
        If (_SystemXML Is Nothing) Then
            _Done = True
        End If
    End Sub
#End Region

#Region "Custom Stuff"
    Private Sub LoadNextSystem(ByRef TVCore As TV3DemoPlugin.Core)
        Try
            If _SystemXML Is Nothing Then
                ' The node is converted to XmlElement; a sibling that isn't an element, such as a
                ' comment, fails that conversion and falls into the Catch.
                _SystemXML = _XML.SelectSingleNode("/ParticleDemo/*")
            Else
                _SystemXML = _SystemXML.NextSibling
            End If

            If Not (_SystemXML Is Nothing) Then
                TVCore.Scene.DestroyAllParticleSystems()
                _Particles = TVCore.Scene.CreateParticleSystem()
                ' The name attribute is a file name relative to media\particlesystems.
                _Particles.Load("media\particlesystems\" & _SystemXML.GetAttribute("name"))

                If (_SystemXML.HasAttribute("position")) Then
                    ' Expects "x,y,z", so "0,1.5,-2" gives (0, 1.5, -2); with fewer than three
                    ' parts the index throws and lands in the Catch.
                    Dim PosVector As String() = Split(_SystemXML.GetAttribute("position"), ",")
                    _Particles.SetGlobalPosition(CType(PosVector(0), Single), CType(PosVector(1), Single), CType(PosVector(2), Single))
                End If
            End If

            ' reset
            _Next = False
            _Timer = 0

        Catch
            ' Any failure while loading ends the whole demo.
            _Done = True
        End Try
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
