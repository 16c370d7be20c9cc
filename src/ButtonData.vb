''' <summary>
''' A controller input: Button is its code (-1 for none), Value how far it is pushed.
''' </summary>
<Serializable()> Public Structure ButtonData
    Public Button As Integer
    Public Value As Integer

    Public Sub New(ByVal Button As Integer, ByVal Value As Integer)
        Me.Button = Button
        Me.Value = Value
    End Sub
End Structure
