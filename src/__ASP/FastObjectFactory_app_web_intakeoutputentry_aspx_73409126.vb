' Creates the intake/output entry page through a shared method; the private constructor blocks
' factory instances.
Namespace __ASP
    Friend Class FastObjectFactory_app_web_intakeoutputentry_aspx_73409126

        Private Sub New()
        End Sub

        Public Shared Function Create_ASP_ns_intakeoutputentry_aspx() As Object
            Return New Global.ASP.ns_intakeoutputentry_aspx()
        End Function
    End Class
End Namespace
