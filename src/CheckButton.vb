''' <summary>
''' A button showing a checked state by painting itself orange, with the state kept in a Boolean
''' field.
''' </summary>
Class CheckButton : Inherits Button
    Dim IsChecked As Boolean = False

    Public Property Checked As Object
        Get
            Return IsChecked
        End Get
        Set(value As Object)
            ' The Object value is converted to Boolean, so True turns orange and False restores
            ' the default colour.
            If value Then BackColor = Color.Orange Else BackColor = SystemColors.Control
            IsChecked = value
        End Set
    End Property
End Class
