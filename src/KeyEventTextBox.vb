''' <summary>
''' A TextBox that keeps every key for its own KeyDown and KeyUp: Tab, the arrows, Enter, Escape and
''' Alt are not taken by the form for focus moves, its buttons or its menu.
''' </summary>
Public Class KeyEventTextBox
    Inherits TextBox

    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Return True
    End Function
End Class
