Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports TV3DemoPlugin.Plugins
Imports RALVEVEX
Imports System.Reflection

Public Class frmConfig
	Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

    Private _Devices As New TVDeviceInfo
    Private _CurrentMode As TV_MODEFORMAT

    Private Structure DemoScene
        Public _Assembly As Assembly
        Public _Plugin As String ' Plugin's full name
        Public _Index As Integer ' Index in the ListBox
    End Structure

    ''' <summary>
    ''' _Scenes and _Files are parallel to the lstScenes items. Entry n of each list describes
    ''' list item n, so RunScene can index all three with SelectedIndex.
    ''' </summary>
    Private _Scenes As New ArrayList
    Private _Files As New ArrayList

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmConfig())
    End Sub

    ' Configuration form startup
    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Enumerate the available display adapters
        For i = 0 To _Devices.GetAdapterCount() - 1
            _Devices.SetCurrentAdapter(i)
            lstAdapters.Items.Add(_Devices.GetAdapterName() & "X")
        Next i

        ' Setting the index raises lstAdapters_SelectedIndexChanged, which fills both lists before
        ' _CurrentMode is read. The calls below fill them again so the current mode gets selected.
        lstAdapters.SelectedIndex = 0
        ' The enumeration loop left the last adapter current.
        _Devices.SetCurrentAdapter(0)

        ' Get current adapter's display mode
        _CurrentMode = _Devices.GetCurrentDisplayMode

        ' Populate the available adapter resolutions
        PopulateResolutions()

        ' Populate current adapter's information
        PopulateHardwareInfo()

        ' Populate all installed scenes
        PopulateScenes()

        ' Check the windowed check box
        chkWindowed.Checked = True
        ' Called directly so the resolution list state matches the box even if no change event
        ' fired.
        Call chkWindowed_CheckedChanged(Nothing, Nothing)

        ' Set focus to listbox
        lstScenes.Focus()

        ' Empty listbox
        If lstScenes.Items.Count = 0 Then
            ' Without any scene there is nothing to launch, so the process ends here.
            Me.Hide()
            MsgBox("Unable to locate any valid plugin scenes.", MsgBoxStyle.Critical)
            End
        End If
    End Sub

    ' Populate adapter resolutions
    Private Sub PopulateResolutions()
        Dim sMode As String
        Dim tMode As TV_MODEFORMAT
        Dim iIndex, i As Integer

        ' Empty list
        lstResolutions.Items.Clear()

        ' Populate display resolutions
        For i = 0 To _Devices.GetDisplayModeCount() - 1
            tMode = _Devices.GetDisplayMode(i)

            sMode = CStr(tMode.Width) & "x" & CStr(tMode.Height) & "x" & CStr(tMode.Format)

            ' Modes that differ only in properties not in the string collapse to one entry. For
            ' example, two 1024 by 768 modes with the same format both give "1024x768x" plus the
            ' format value.
            If Not lstResolutions.Items.Contains(sMode) Then

                iIndex = lstResolutions.Items.Add(sMode)

                ' If no mode matches _CurrentMode, nothing is selected, and RunScene passes
                ' CStr(Nothing), an empty string.
                If tMode.Width = _CurrentMode.Width And tMode.Height = _CurrentMode.Height And tMode.Format = _CurrentMode.Format Then
                    lstResolutions.SelectedIndex = iIndex
                End If
            End If
        Next i
    End Sub

    ' Populate adapter information
    Private Sub PopulateHardwareInfo()

        ' Clear the textbox
        rtbInfo.Text = ""

        ' Adapater description
        Call AddInfo("Adapter: " & _Devices.GetAdapterName & "X")
        Call AddInfo("")

        ' Adapter vertex/pixel shader version
        If _Devices.IsPixelShaderSupported() = True Then
            Call AddInfo("Pixel Shader v" & CStr(_Devices.GetMaxPixelShaderVersion))
        Else
            Call AddInfo("No pixel shader support!")
        End If

        If _Devices.IsVertexShaderSupported() = True Then
            Call AddInfo("Vertex Shader v" & CStr(_Devices.GetMaxVertexShaderVersion))
        Else
            Call AddInfo("No vertex shader support!")
        End If

        ' Adapter anisotropic filtering
        Call AddInfo("Max Anisotropy " & CStr(_Devices.GetMaxAnisotropy()))

        ' Adapter support for special effects
        If _Devices.IsBumpmappingSupported = True Then Call AddInfo("Bumpmapping Supported")
        If _Devices.IsReflectionSupported = True Then Call AddInfo("Reflection Supported")
        If _Devices.IsStencilShadowsSupported = True Then Call AddInfo("Stencil Shadows Supported")
        If _Devices.IsDoubleSidedStencilSupported = True Then Call AddInfo("Double-sided Stencil Shadows Supported")

    End Sub

    ' Append text to the textbox
    Private Sub AddInfo(ByVal sData As String)
        rtbInfo.Text &= sData & vbCrLf
    End Sub

    ' Populate installed scenes
    Private Sub PopulateScenes()
        Dim thisAssembly As System.Reflection.Assembly
        Dim setup As ITV3DemoPlugin
        Dim thisInterface As Type
        Dim d As DemoScene

        For Each sFile As String In Directory.GetFiles(Application.StartupPath, "*.DLL")

            ' Try to load the DLL assembly
            Try
                ' Any failure here shows one message per file and moves on to the next DLL. This
                ' covers a non-.NET DLL, a type that cannot load, or a throwing constructor.
                thisAssembly = [Assembly].LoadFrom(sFile)
                For Each Typ As Type In thisAssembly.GetTypes()

                    ' Get all the ITV3DemoPlugin implementations in the DLL
                    thisInterface = Typ.GetInterface("TV3DemoPlugin.Plugins.ITV3DemoPlugin")

                    ' Excludes the interface type itself if it is declared in a scanned DLL.
                    If Not thisInterface Is Nothing And Not Typ.IsInterface Then
                        d = New DemoScene
                        d._Assembly = thisAssembly
                        d._Plugin = Typ.FullName

                        ' Create an instance of the plugin and get its details
                        setup = CType(Activator.CreateInstance(Typ), ITV3DemoPlugin)
                        ' The temporary instance only supplies the display name, so the plugin
                        ' needs a public parameterless constructor. The index returned here equals
                        ' this entry's position in _Scenes and _Files.
                        d._Index = lstScenes.Items.Add(setup.PluginName)
                        setup = Nothing

                        ' Add to the scene lists
                        _Scenes.Add(d)
                        _Files.Add(sFile)
                    End If
                Next
            Catch ex As Exception
                MsgBox("Unable to load demo plugin, file is not a valid .Net DLL.", MsgBoxStyle.Critical)
            End Try
        Next
    End Sub

    ' Open a scene
    Private Sub RunScene()
        ' The engine is initialised before the plugin instance exists, the media path is set
        ' before the scene runs, and the engine is released before the launcher reappears.
        Dim oPlugin As ITV3DemoPlugin

        If lstScenes.SelectedIndex = -1 Then Exit Sub

        ' Close functionality
        Me.Hide()

        ' Initialize engine
        DemoFramework.Init(chkWindowed.Checked, CStr(lstResolutions.SelectedItem), True)

        ' Find the scene's information
        Dim d As DemoScene = CType(_Scenes.Item(lstScenes.SelectedIndex), DemoScene)

        ' Load the plugin DLL into memory
        d._Assembly = Reflection.Assembly.LoadFrom(CStr(_Files.Item(lstScenes.SelectedIndex)))

        ' Create an instance of the plugin and make the scene engine aware of it
        oPlugin = CType(d._Assembly.CreateInstance(d._Plugin), ITV3DemoPlugin)

        ' When running a plugin make sure the media directory
        ' "MEDIA" is in the apps startup path
        DemoFramework.SetAppPath()

        ' Run the plugin
        DemoFramework.RunScene(oPlugin)

        ' Release the engine
        DemoFramework.Cleanup()

        ' Release the scene assembly
        d = Nothing

        ' Close the UI
        Me.Show()
    End Sub

    ' Visit developer site
    Private Sub linkDownloadScenes_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkDownloadScenes.LinkClicked
        System.Diagnostics.Process.Start("http://www.truevision3d.com")
    End Sub

    ' Update hardware data on change adapter
    Private Sub lstAdapters_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAdapters.SelectedIndexChanged
        ' _CurrentMode still holds adapter 0's mode, so another adapter's list preselects only an
        ' identical mode.
        _Devices.SetCurrentAdapter(lstAdapters.SelectedIndex)
        PopulateResolutions()
        PopulateHardwareInfo()
    End Sub

    ' Launch currently selected scene
    Private Sub btnLaunch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaunch.Click
        ' With Option Strict Off, a Nothing SelectedItem compares equal to "", so nothing runs
        ' without a selection.
        If Not lstScenes.SelectedItem = "" Then
            Call RunScene()
        End If
    End Sub

    ' Toggle windowed resolutions
    Private Sub chkWindowed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWindowed.CheckedChanged
        If chkWindowed.Checked = True Then
            lstResolutions.Enabled = False
        Else
            lstResolutions.Enabled = True
        End If
    End Sub

    ' Bye-bye
    Private Sub frmConfig_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        End
    End Sub

    Private Sub lstAdapters_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstAdapters.KeyPress
        ' Blocks typed text so the selection always stays one of the listed entries.
        e.Handled = True
    End Sub

    Private Sub lstResolutions_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstResolutions.KeyPress
        e.Handled = True
    End Sub

    Private Sub lstScenes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstScenes.DoubleClick
        Call RunScene()
    End Sub

    Private Sub lstScenes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstScenes.SelectedIndexChanged

    End Sub
End Class
