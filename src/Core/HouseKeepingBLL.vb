Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' The housekeeping cleaning requests in PostgreSQL (connection string HouseKeeping, schema in
    ''' db/schema.sql). A request is one row of HK_CLEANING for one bed or one location.
    ''' </summary>
    Public Class HouseKeepingBLL

        ''' <summary>Picks one request, at its bed or location.</summary>
        Private Const RequestFilter As String = " WHERE REQ_NO = @reqNo AND BED_CODE = @bedCode AND LOC_CODE = @locCode"

        ''' <summary>The requests in request-date order; sCondition is appended to the WHERE as it stands.</summary>
        Public Function RetriveCleaningRequest(ByVal sCondition As String) As DataTable
            Dim DT As New DataTable
            Dim sSql As String = "SELECT HK_CLEANING.REQ_NO, HK_CLEANING.REQ_DATE, DEPARTMENT.DPC_DESC, USERS.USC_NAME," &
                " CASE WHEN HK_CLEANING.BED_CODE <> '' THEN HK_CLEANING.BED_CODE ELSE HK_CLEANING.LOC_CODE END AS LOCATIONTOCLEAN," &
                " HK_CLEANING.REQ_REMARKS, HK_CLEANING.PRIORITY," &
                " CASE HK_CLEANING.REQ_STATUS WHEN 'H' THEN 'Hold' WHEN 'C' THEN 'Cleaned' ELSE 'Pending' END AS Status," &
                " CASE WHEN HK_CLEANING.BED_CODE <> '' THEN 'BED' ELSE 'LOC' END AS CLPLACE," &
                " CASE WHEN HK_CLEANING.BED_CODE <> '' THEN HK_CLEANING.BED_CODE ELSE HK_CLEANING.LOC_CODE END AS Locno" &
                " FROM HK_CLEANING" &
                " LEFT JOIN DEPARTMENT ON DEPARTMENT.DPC_CODE = HK_CLEANING.REQ_DEPT" &
                " LEFT JOIN USERS ON USERS.USC_CODE = HK_CLEANING.REQ_USER" &
                " WHERE 1 = 1 " & sCondition &
                " ORDER BY HK_CLEANING.REQ_DATE, HK_CLEANING.REQ_NO"
            Using con As NpgsqlConnection = OpenConnection(), da As New NpgsqlDataAdapter(sSql, con)
                da.Fill(DT)
            End Using
            Return DT
        End Function

        ''' <summary>The request becomes dto.cStatus with its cleaned date, employee, remarks and hospital code.</summary>
        Public Function updateCompleteClRequest(ByVal dto As Domain.CleaningRequestDto) As Boolean
            Return UpdateRequest("UPDATE HK_CLEANING SET REQ_STATUS = @status, CLEANED_DATE = @cleanedDate, CLEANED_BY = @empId," &
                " CLEANED_REMARKS = @remarks, MH_CODE = @mhCode" & RequestFilter, dto,
                New NpgsqlParameter("cleanedDate", dto.dtCleanedDate), New NpgsqlParameter("mhCode", DbValue(dto.MH_CODE)))
        End Function

        ''' <summary>The request becomes dto.cStatus with its hold remarks and employee.</summary>
        Public Function updateHoldRequest(ByVal dto As Domain.CleaningRequestDto) As Boolean
            Return UpdateRequest("UPDATE HK_CLEANING SET REQ_STATUS = @status, HOLD_REMARKS = @remarks, HOLD_BY = @empId" & RequestFilter, dto)
        End Function

        ''' <summary>True when the statement changed the request's row.</summary>
        Private Function UpdateRequest(ByVal sSql As String, ByVal dto As Domain.CleaningRequestDto, ByVal ParamArray extra() As NpgsqlParameter) As Boolean
            Using con As NpgsqlConnection = OpenConnection(), cmd As New NpgsqlCommand(sSql, con)
                cmd.Parameters.AddWithValue("status", dto.cStatus.ToString())
                cmd.Parameters.AddWithValue("remarks", DbValue(dto.sRemarks))
                cmd.Parameters.AddWithValue("empId", DbValue(dto.sEmpId))
                cmd.Parameters.AddWithValue("reqNo", DbValue(dto.cReqNo))
                cmd.Parameters.AddWithValue("bedCode", DbValue(dto.sbedcode))
                cmd.Parameters.AddWithValue("locCode", DbValue(dto.sCleanedLocation))
                cmd.Parameters.AddRange(extra)
                Return cmd.ExecuteNonQuery() > 0
            End Using
        End Function

        Private Shared Function DbValue(ByVal value As String) As Object
            Return If(CObj(value), DBNull.Value)
        End Function

        Private Shared Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("HouseKeeping").ConnectionString)
            con.Open()
            Return con
        End Function

    End Class

End Namespace
