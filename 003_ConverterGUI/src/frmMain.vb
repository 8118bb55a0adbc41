' Gives converter.exe, which must sit in the application's folder, a Windows Forms front end: the
' user picks a source model and a destination, and the form runs the converter as a separate
' process. Each browse or edit of the source path goes through ResetControls. That method reads
' the path's last three characters to choose which option groups are enabled, set the save filter
' and propose a destination name. The Convert handler reads the same suffix again to build the
' argument string. It then waits on the process in five-second slices and reports its exit code.
Imports System.IO

Public Class frmMain

    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New frmMain())
    End Sub

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This check runs once, at load, and a missing binary ends the program before the form is
        ' used.
        If Not File.Exists(Application.StartupPath & "\converter.exe") Then
            MsgBox("Unable to locate the converter.exe binary.  Please place this file " _
                & vbNewLine & "into the same directory as this application and restart.", _
                MsgBoxStyle.Critical, "Unable to locate converter.exe")
            End
        End If

        ResetControls()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        End

    End Sub

    Private Sub btnBrowseSrc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSrc.Click
        Dim openResult As DialogResult

        ' With the default FilterIndex of 1, the dialog starts on the 3DS entry rather than the
        ' combined one listed last.
        openDialog.Filter = "3DS Files (*.3ds)|*.3ds|" & _
            "OBJ Files (*.obj)|*.obj|" & _
            "MDL Files (*.mdl)|*.mdl|" & _
            "All Supported Models|*.3ds;*.obj;*.mdl"

        openResult = openDialog.ShowDialog()

        If openResult = DialogResult.OK Then

            txtSrc.Text = openDialog.FileName

            ' Setting txtSrc.Text already raises TextChanged, which calls ResetControls without
            ' forcing, so this forced call is what rebuilds the destination name from the new
            ' source.
            ResetControls(True)
        End If

    End Sub

    Private Sub btnBrowseDest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseDest.Click
        Dim saveResult As DialogResult

        saveResult = saveDialog.ShowDialog()

        If saveResult = DialogResult.OK Then

            txtDest.Text = saveDialog.FileName

            ' This call does not force, so the destination the user just chose is kept; only the
            ' filter and enable states are refreshed.
            ResetControls()
        End If

    End Sub

    Private Sub ResetControls(Optional ByVal bForceDest As Boolean = False)
        If File.Exists(txtSrc.Text) Then
            Dim sExt As String = ""

            txtDest.Enabled = True
            btnBrowseDest.Enabled = True

            ' The type is judged only by the last three characters, case-insensitively, so
            ' "ship.3DS" and "ship.3ds" both match "3ds".
            Select Case txtSrc.Text.Substring(txtSrc.Text.Length - 3, 3).ToLower()

                Case "3ds"
                    grpExport.Enabled = True
                    grpOrient.Enabled = True
                    ' 3DS and OBJ both produce TVM, and MDL produces TVA; only 3DS enables export
                    ' grouping, while 3DS and MDL enable orientation.
                    sExt = "TVM"

                    lblDesc.Text = "3DS -> TVM Mode" & vbNewLine & _
                        "Converts an existing 3DSMax mesh into a static TVM.  " & _
                        "Please note that export by material is fastest for conversion " _
                        & "and rendering."

                Case "obj"
                    grpExport.Enabled = False
                    grpOrient.Enabled = False
                    sExt = "TVM"

                    lblDesc.Text = "OBJ -> TVM Mode" & vbNewLine & _
                        "Converts an existing OBJ mesh into a static TVM."

                Case "mdl"
                    grpExport.Enabled = False
                    grpOrient.Enabled = True
                    sExt = "TVA"

                    lblDesc.Text = "MDL -> TVA Mode" & vbNewLine & _
                        "Converts an existing animated MDL into the " & _
                        "TVA animated mesh format."

                Case Else
                    grpExport.Enabled = False
                    grpOrient.Enabled = False

                    MsgBox("Unknown file type! " & _
                        "(" & txtSrc.Text.Substring(txtSrc.Text.Length - 3, 3).ToLower() & ")")
                    ' Clearing the source raises TextChanged again, and since an empty path does
                    ' not exist, that nested call takes the disabled branch below.
                    txtSrc.Text = ""
                    lblDesc.Text = ""

                    Exit Sub
            End Select

            saveDialog.Filter = sExt.ToUpper() & " Files (*." & sExt & ")|*." & sExt
            ' And binds tighter than Or, so this means (destination empty and source set) or
            ' (forced and source set). For example, "C:\m\ship.3ds" gives "C:\m\ship.TVM", because
            ' only the last three characters are replaced and the dot stays.
            If txtDest.Text = "" And txtSrc.Text <> "" Or bForceDest And txtSrc.Text <> "" Then
                txtDest.Text = txtSrc.Text.Substring(0, txtSrc.Text.Length - 3) & sExt
            End If

            If txtSrc.Text = "" Or txtDest.Text = "" Then
                btnConvert.Enabled = False
            Else
                btnConvert.Enabled = True
            End If

        Else
            lblDesc.Text = "You must first browse or enter a valid source " & _
                "filename to begin conversion."
            txtDest.Enabled = False
            btnBrowseDest.Enabled = False
            btnConvert.Enabled = False

            grpExport.Enabled = False
            grpOrient.Enabled = False

        End If

    End Sub

    Private Sub txtSrc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSrc.TextChanged
        ResetControls()

    End Sub

    Private Sub btnConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConvert.Click

        Dim sExecOptions As String
        Dim oExec As New Process()

        ' Each flag is written as "0 " or "1 " with a trailing space, so the flags can be
        ' concatenated in order.
        Select Case txtSrc.Text.Substring(txtSrc.Text.Length - 3, 3).ToLower()
            Case "3ds"
                ' For 3DS, the first flag is 0 for export by group and 1 otherwise, and the second
                ' is 0 to keep orientation; group export with changed orientation gives "0 1 ".
                If radioExportGrp.Checked = True Then
                    sExecOptions = "0 "
                Else
                    sExecOptions = "1 "
                End If

                If radioOrientKeep.Checked = True Then
                    sExecOptions = sExecOptions & "0 "
                Else
                    sExecOptions = sExecOptions & "1 "
                End If

            Case "mdl"
                If radioOrientKeep.Checked = True Then
                    sExecOptions = "0 "
                Else
                    sExecOptions = "1 "
                End If

            Case Else
                ' leave empty for future expandability
        End Select

        oExec.StartInfo.FileName = Application.StartupPath & "\converter.exe"
        ' Each path is wrapped in double quotes so that a path with spaces reaches the converter
        ' as a single argument.
        oExec.StartInfo.Arguments = """" & txtSrc.Text & """ """ & txtDest.Text & """ " & sExecOptions
        oExec.Start()

        ' WaitForExit(5000) returns False while the process is still running after five seconds.
        ' Retry waits another five seconds, and any other answer kills the converter and leaves
        ' without a result message.
        Do Until oExec.WaitForExit(5000)
            If MsgBox("The conversion has not yet been completed.  " & _
            "Press retry to wait longer, or cancel to end the process.", _
            MsgBoxStyle.RetryCancel Or MsgBoxStyle.Exclamation) _
            <> MsgBoxResult.Retry Then
                oExec.Kill()
                oExec.Dispose()
                oExec = Nothing
                Exit Sub
            End If
        Loop

        ' The converter ends with a code other than 0 when it could not convert the model.
        If oExec.ExitCode = 0 Then
            MsgBox("Model successfully converted.", MsgBoxStyle.Information Or MsgBoxStyle.OKOnly)
        Else
            MsgBox("The model could not be converted (converter.exe ended with code " & oExec.ExitCode & ").", _
            MsgBoxStyle.Critical Or MsgBoxStyle.OKOnly)
        End If
        ' ExitCode is read above, before Dispose, because it cannot be read after the process
        ' object is disposed.
        oExec.Dispose()

    End Sub

End Class
