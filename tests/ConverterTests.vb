Imports System.IO

Public Class ConverterTests

    ''' <summary>
    ''' Each row pairs a source file with the mode text, the enabled state of the export and
    ''' orientation groups, and the destination name. For example, ship.3ds gives "3DS -&gt; TVM
    ''' Mode", both groups enabled, and ship.TVM in the same folder.
    ''' </summary>
    <Theory>
    <InlineData("ship.3ds", "3DS -> TVM Mode", True, True, "ship.TVM")>
    <InlineData("ship.obj", "OBJ -> TVM Mode", False, False, "ship.TVM")>
    <InlineData("ship.mdl", "MDL -> TVA Mode", False, True, "ship.TVA")>
    Public Sub SourceTypeSetsModeOptionsAndDestination(ByVal sSource As String, ByVal sMode As String, ByVal bExport As Boolean, ByVal bOrient As Boolean, ByVal sDest As String)
        Dim sFolder As String = NewFolder()
        ' The source must exist on disk, since a missing file leaves conversion disabled (see the
        ' next test).
        File.WriteAllText(Path.Combine(sFolder, sSource), "model")
        Using f As New Converter_GUI.frmMain()
            f.Show()
            ' Setting Text alone drives the form: its change handling fills in the description,
            ' the groups and the destination without any browse click.
            Find(Of TextBox)(f, "txtSrc").Text = Path.Combine(sFolder, sSource)

            Assert.StartsWith(sMode, Find(Of Label)(f, "lblDesc").Text)
            Assert.Equal(bExport, Find(Of GroupBox)(f, "grpExport").Enabled)
            Assert.Equal(bOrient, Find(Of GroupBox)(f, "grpOrient").Enabled)
            Assert.Equal(Path.Combine(sFolder, sDest), Find(Of TextBox)(f, "txtDest").Text)
            Assert.True(Find(Of Button)(f, "btnConvert").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub MissingOrUnknownSourceDisablesConversion()
        Dim sFolder As String = NewFolder()
        File.WriteAllText(Path.Combine(sFolder, "notes.txt"), "text")
        Using f As New Converter_GUI.frmMain()
            f.Show()
            Dim txtSrc As TextBox = Find(Of TextBox)(f, "txtSrc")
            ' none.3ds is never written, so even a known extension is refused when the file is
            ' absent.
            txtSrc.Text = Path.Combine(sFolder, "none.3ds")

            Assert.StartsWith("You must first browse", Find(Of Label)(f, "lblDesc").Text)
            Assert.False(Find(Of TextBox)(f, "txtDest").Enabled)
            Assert.False(Find(Of Button)(f, "btnConvert").Enabled)

            ' Another type: "Unknown file type!" and the source is cleared.
            Assert.Equal(1, CloseModals(Sub() txtSrc.Text = Path.Combine(sFolder, "notes.txt")))
            ' The assignment only returns once its message box is closed, and CloseModals reports
            ' exactly one closed.
            Assert.Equal("", txtSrc.Text)
            Assert.False(Find(Of Button)(f, "btnConvert").Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ConvertRunsTheConverterAndTellsItsResult()
        Dim sFolder As String = NewFolder()
        Dim sSource As String = Path.Combine(sFolder, "ship.3ds")
        File.WriteAllText(sSource, "3ds model bytes")
        Dim messages As New List(Of String)
        Using f As New Converter_GUI.frmMain()
            f.Show()
            Find(Of TextBox)(f, "txtSrc").Text = sSource
            ' With both radio buttons set, a .3ds source has the export mode and orientation that
            ' the converter checks for as its two 0-or-1 options.
            Find(Of RadioButton)(f, "radioExportMat").Checked = True
            Find(Of RadioButton)(f, "radioOrientTV3D").Checked = True

            ' PerformClick returns only after the result message box is closed; its text goes into
            ' messages.
            CloseModals(Sub() Find(Of Button)(f, "btnConvert").PerformClick(), messages)
            ' The converter copies the source's bytes, so the source text showing up in ship.TVM
            ' proves it ran with that destination.
            Assert.Equal("3ds model bytes", File.ReadAllText(Path.Combine(sFolder, "ship.TVM")))

            ' The source is gone when the converter runs: it fails, and the user is told so.
            File.Delete(sSource)
            CloseModals(Sub() Find(Of Button)(f, "btnConvert").PerformClick(), messages)
        End Using

        ' Exactly two messages in order: success, then failure with exit code 1, which comes from
        ' the converter's source-not-found check.
        Assert.Equal({"Model successfully converted.",
                      "The model could not be converted (converter.exe ended with code 1)."}, messages)
    End Sub

    Private Shared Function NewFolder() As String
        ' Each test gets a random folder under the temp path, so runs never see each other's
        ' files; the folder is left in place.
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

End Class
