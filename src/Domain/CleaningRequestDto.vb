Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' One cleaning request as the page hands it to HouseKeepingBLL: which request, at which bed
    ''' or location, the status it becomes, and what is recorded with it.
    ''' </summary>
    Public Class CleaningRequestDto
        Public Property cReqNo As String
        Public Property sEmpId As String
        Public Property dtCleanedDate As Date
        Public Property sRemarks As String
        Public Property sbedcode As String
        Public Property sCleanedLocation As String
        Public Property cStatus As Char
        Public Property MH_CODE As String
    End Class

End Namespace
