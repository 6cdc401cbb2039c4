' STAND-IN, not the real thing: the hospital sign-in that the rest of the site runs before this
' page. It signs nobody in; it only puts the hospital code of web.config (appSettings
' HospitalCode) into Session("HOCODE") of each session, where the real sign-in leaves it.
Public Class HospitalSignIn
    Implements IHttpModule

    Public Sub Init(ByVal app As HttpApplication) Implements IHttpModule.Init
        AddHandler app.PostAcquireRequestState, AddressOf SetHospitalCode
    End Sub

    Private Sub SetHospitalCode(ByVal sender As Object, ByVal e As EventArgs)
        Dim session As SessionState.HttpSessionState = DirectCast(sender, HttpApplication).Context.Session
        If session IsNot Nothing AndAlso session("HOCODE") Is Nothing Then
            session("HOCODE") = ConfigurationManager.AppSettings("HospitalCode")
        End If
    End Sub

    Public Sub Dispose() Implements IHttpModule.Dispose
    End Sub
End Class
