' Stand-in for the licence activation web service proxy. It stands for a licence server, so it
' always refuses: every key it is asked about expired yesterday.
Namespace com.privitrasystems.activation
    Public Class Activation
        Public Property Timeout As Integer

        Public Function CheckKey(ByVal productID As String, ByVal name As String, ByVal computerName As String) As Long
            Return Now.AddDays(-1).ToBinary()
        End Function
    End Class
End Namespace
