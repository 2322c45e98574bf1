Partial Module VK

    ''' <summary>
    ''' True when the EnabledChanged being handled comes from a form's own Enabled, not from the control's or its
    ''' container's. Under Mono a modal window (MsgBox, Message.*, ShowDialog) sets Enabled = False on the other open
    ''' forms and True again when it closes, so their controls raise EnabledChanged; on .NET the windows are disabled
    ''' natively and no EnabledChanged is raised (the program never sets a form's Enabled). The _EnabledChanged
    ''' handlers that clear or set a field leave it as it is in that case.
    ''' </summary>
    Public Function EnabledChangedByForm() As Boolean
        Return New StackTrace().GetFrames().Any(Function(f) f.GetMethod()?.Name = "OnEnabledChanged" AndAlso
                                                    GetType(Form).IsAssignableFrom(f.GetMethod().DeclaringType))
    End Function

End Module
