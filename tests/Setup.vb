' The forms under test share one display and the engine's shared state: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Setup

    ''' <summary>A control of the form by its name, wherever it sits in the form.</summary>
    Function Find(Of T As Control)(ByVal form As Form, ByVal sName As String) As T
        Return CType(form.Controls.Find(sName, True)(0), T)
    End Function

    ''' <summary>
    ''' Runs the action, closing each modal window (a message box) that it opens, as a person
    ''' would; returns how many were closed. Where a list is given, each message box's text
    ''' (Mono keeps it in msgbox_text) is added to it.
    ''' </summary>
    Function CloseModals(ByVal action As Action, Optional ByVal messages As List(Of String) = Nothing) As Integer
        Dim iClosed As Integer = 0
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If f.Modal Then
                                           If messages IsNot Nothing Then messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)))
                                           f.Close() : iClosed += 1
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return iClosed
    End Function

End Module
