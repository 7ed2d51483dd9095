''' <summary>
''' Formlarda (EditCustomer1, SendSms) başka denetimleri taşıyan düz panel.
''' </summary>
Public Class CustomPanel
    Inherits Panel
End Class
