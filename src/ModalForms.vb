''' <summary>
''' Under Mono a modal form that disposes itself from one of its own handlers leaves the other forms
''' disabled, and when that handler then lets messages run (Pause, DoEvents, a message box), it never
''' leaves ShowDialog: the dialog loop waits for a message the nested loop has already taken. The
''' log-in, the customer form after a sale and the card processing forms close themselves that way,
''' so their Dispose first closes such a form (which ends its dialog loop and enables the others)
''' and disposes it once ShowDialog has returned.
''' </summary>
Module ModalForms

    Function DisposeAfterDialog(ByVal f As Form) As Boolean
        If Not (f.Modal AndAlso f.Visible) Then Return False
        f.Close()
        ' My.Forms forgets it as it would a disposed form, so a caller that shows the form again
        ' (chargeit, for the next card of a multiple payment) gets a new one.
        For Each fi As Reflection.FieldInfo In My.Forms.GetType().GetFields()
            If fi.GetValue(My.Forms) Is f Then fi.SetValue(My.Forms, Nothing)
        Next
        Dim later As EventHandler = Nothing
        later = Sub(sender As Object, e As EventArgs)
                    If f.Modal Then Return
                    RemoveHandler Application.Idle, later
                    f.Dispose()
                End Sub
        AddHandler Application.Idle, later
        Return True
    End Function

End Module
