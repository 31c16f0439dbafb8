''' <summary>
''' A value with the text that a ComboBox shows for it.
''' </summary>
Public Class ListItem
    Public Property Value As String
    Public Property Text As String

    Public Sub New(ByVal Value As String, ByVal Text As String)
        Me.Value = Value
        Me.Text = Text
    End Sub

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
