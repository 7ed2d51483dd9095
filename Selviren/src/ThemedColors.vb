''' <summary>
''' CustomTabControl'ün (Tabx.vb) çerçeve rengi: sistem renginden okunur.
''' </summary>
Public NotInheritable Class ThemedColors
    Public Shared ReadOnly Property ToolBorder As Color
        Get
            Return SystemColors.ControlDark
        End Get
    End Property
End Class
