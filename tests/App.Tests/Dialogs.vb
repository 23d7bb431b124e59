''' <summary>
''' Runs a click on the main window and answers the modal dialogs it opens, as the user does:
''' each dialog is handed to reply, which reads it, closes it and returns True. A dialog that
''' reply does not take (a message box, say) is closed and its title recorded, and a dialog still
''' open after five seconds is closed too, so a test never hangs on a modal window.
''' </summary>
Module Dialogs
    Function Answer(click As Action, reply As Func(Of Form, Boolean)) As List(Of String)
        Dim unexpected As New List(Of String)
        Dim ticks As Integer = 0
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ticks += 1
                                    For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(d) d.Modal).ToList()
                                        If ticks > 100 OrElse Not reply(dialog) Then
                                            unexpected.Add(dialog.Text)
                                            dialog.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        Try
            click()
        Finally
            closer.Stop()
        End Try
        Return unexpected
    End Function
End Module
