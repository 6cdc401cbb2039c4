Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Globalization
Imports System.Web.SessionState

''' <summary>
''' Lists housekeeping cleaning requests that are pending or on hold, and lets staff either complete
''' a request or put it on hold. FillGrid loads the rows through HouseKeepingBLL, sizes the grid
''' page from a hidden height value and colours the priority column; it runs on first load, on
''' paging and on search. Completion goes through the shared GetSaved web method, which takes a
''' dictionary of strings and returns a STATUS of "1" or "0". Holding posts back through
''' btnHoldSave, which reads hidden fields and popup inputs, saves with status H and then reloads
''' the grid.
''' </summary>
Public Class HK_PendingCleaningRequest
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents UpdateProgess1 As Global.System.Web.UI.UpdateProgress
    Protected WithEvents hidHeight As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidClPlaceMain As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidClPlNoMain As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidCdate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidFlag As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidReqTime As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents grdPendingReqCle As Global.System.Web.UI.WebControls.GridView
    Protected WithEvents btnSearch As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents lablreqno As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hidreqno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtEmpId As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hidEmployee As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtCleanedTime As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtCleanedBy As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents Div2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtHoldRemarks As Global.System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents txtHoldEmployee As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents lblHolreqno As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnHoldSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' Used only by the instance methods; GetSaved is Shared and cannot reach it, so it creates its
    ''' own.
    ''' </summary>
    Dim _genFn As New GenFunction

    ''' <summary>
    ''' Rebinds the grid from scratch on each call; the condition string is handed to the business
    ''' layer and limits rows to statuses P and H. An empty result clears the grid and shows a
    ''' warning instead of binding.
    ''' </summary>
    Protected Sub FillGrid()
        Dim bizObj As New HouseKeepingBLL
        Dim DT As New DataTable
        Try
            DT = bizObj.RetriveCleaningRequest("AND   HK_CLEANING.REQ_STATUS in ('P','H')")
            If (DT.Rows.Count = 0) Then
                RunScript("ShowError('Warning','No Data Found ');")
                grdPendingReqCle.DataSource = Nothing
                grdPendingReqCle.DataBind()
                Exit Sub
            Else
                ' Val returns 0 for non-numeric text, so PageSize stays at its default unless
                ' hidHeight holds a number above 1; for example "15" gives 15 rows per page.
                If Val(hidHeight.Value) > 1 Then
                    grdPendingReqCle.PageSize = CInt(Val(hidHeight.Value))
                End If
                grdPendingReqCle.DataSource = DT
                grdPendingReqCle.DataBind()
                ' Only the rows of the current page exist after binding, so only those are
                ' coloured; this depends on the template putting a Label with ID lblPriority in
                ' the eighth column.
                For i As Integer = 0 To grdPendingReqCle.Rows.Count - 1
                    Dim lblPriority As Label = DirectCast(grdPendingReqCle.Rows(i).Cells(7).FindControl("lblPriority"), Label)
                    ' Exact match on "High"; any other text, including empty, is shown in green.
                    If lblPriority.Text = "High" Then
                        grdPendingReqCle.Rows(i).Cells(7).Style.Add("color", "rgb(167, 5, 5)")
                    Else
                        grdPendingReqCle.Rows(i).Cells(7).Style.Add("color", "green")
                    End If
                Next
            End If
        Catch ex As Exception
            ' After logging, the grid keeps whatever it had bound before the failure.
            _genFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Failed to load requests');")
            DT.Dispose()
        Finally
            ' Finally runs on every path, including the Exit Sub for an empty result.
            DT.Dispose()
            bizObj = Nothing
        End Try
    End Sub

    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {" & "   " & Script & "});"
        End If
        ' The key joins the time to the second with Rnd(1500), which returns the next random
        ' number, so several blocks registered in one request get different keys and are all
        ' emitted rather than treated as duplicates.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Set only on the first request; hidDate uses the same "dd/MM/yyyy hh:mm tt" pattern that
        ' GetSaved parses its cDate with.
        If Not Page.IsPostBack Then
            hidDate.Value = DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
            hidCdate.Value = DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            FillGrid()

        End If
    End Sub

    Protected Sub grdPendingReqCle_PageIndexChanging(sender As Object, e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles grdPendingReqCle.PageIndexChanging

        ' The new index must be set before FillGrid rebinds, or the grid would redraw the old
        ' page.
        grdPendingReqCle.PageIndex = e.NewPageIndex
        FillGrid()
    End Sub

    Protected Sub btnSearch_Click(sender As Object, e As System.EventArgs) Handles btnSearch.ServerClick
        FillGrid()
    End Sub

    ''' <summary>
    ''' As a shared web method it has no access to page controls and reads the session through
    ''' HttpContext. A missing key among cDate, reqNo, empCode, rMark, pLace and locCode throws, is
    ''' caught and yields STATUS "0".
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function GetSaved(ByVal paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim forReturn As New Dictionary(Of String, String)
        Dim dto As New CleaningRequestDto
        Dim bizObj As New HouseKeepingBLL
        Dim _genFn As New GenFunction
        Dim clDate As Date
        Dim reqNo As String = ""
        Dim empId As String = ""
        Dim rMark As String = ""
        Dim pLace As String = ""
        Dim locCode As String = ""

        Try
            ' A blank date records STATUS "0" but the DTO is still filled; the check before saving
            ' returns early so nothing is written.
            If Not String.IsNullOrEmpty(paramData("cDate").Trim()) Then
                _genFn.ConvertToDate(paramData("cDate").Trim, clDate, "dd/MM/yyyy hh:mm tt")
            Else
                forReturn.Add("STATUS", "0")
            End If

            reqNo = paramData("reqNo")
            empId = paramData("empCode")
            rMark = paramData("rMark")
            pLace = paramData("pLace")
            locCode = paramData("locCode")

            With dto
                ' Single quotes are doubled in every text value before it reaches the business
                ' layer.
                .cReqNo = reqNo.Trim.Replace("'", "''")
                .sEmpId = empId.Trim.Replace("'", "''")
                .dtCleanedDate = clDate
                .sRemarks = rMark.Trim.Replace("'", "''")
                ' pLace decides which field gets locCode: for example pLace "LOC" with locCode
                ' "W2" sets sCleanedLocation to "W2" and clears sbedcode, while a blank or other
                ' value marks STATUS "0".
                If pLace.Trim.Length > 0 Then
                    If pLace.Trim = "BED" Then
                        .sbedcode = locCode.Trim.Replace("'", "''")
                        .sCleanedLocation = ""
                    ElseIf pLace.Trim = "LOC" Then
                        .sCleanedLocation = locCode.Trim.Replace("'", "''")
                        .sbedcode = ""
                    Else
                        ' Uses the indexer instead of Add because the blank-date check may already
                        ' have added the key, and Add would throw on a duplicate.
                        forReturn("STATUS") = "0"
                    End If
                Else
                    forReturn("STATUS") = "0"
                End If

                .cStatus = "C"c
                ' If HOCODE is not in the session, ToString on Nothing throws and the catch
                ' returns STATUS "0".
                .MH_CODE = System.Web.HttpContext.Current.Session("HOCODE").ToString()
            End With

            Dim yesno As Boolean = False

            ' Any STATUS already present means a validation step failed, so the update is skipped;
            ' this also keeps the later Add from meeting an existing key.
            If forReturn.ContainsKey("STATUS") Then Return forReturn
            yesno = bizObj.updateCompleteClRequest(dto)
            If yesno = True Then
                forReturn.Add("STATUS", "1")
            Else
                forReturn.Add("STATUS", "0")
            End If

            Return forReturn
        Catch ex As Exception
            _genFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            forReturn("STATUS") = "0"
            Return forReturn
        End Try
    End Function

    ''' <summary>
    ''' Checks remarks, then employee, then place, stopping at the first failure; each failure
    ''' re-sends datepickerSet and PopupHold so the hold popup reopens after the postback.
    ''' </summary>
    Protected Sub btnHoldSave_Click(sender As Object, e As System.EventArgs) Handles btnHoldSave.Click
        Dim dto As New CleaningRequestDto
        Dim genFn As New GenFunction
        Dim bizObj As New HouseKeepingBLL
        Dim yesno As Boolean = False

        Try

            With dto
                .cReqNo = hidreqno.Value.Trim.Replace("'", "''")

                If txtHoldRemarks.Value.Trim.Length > 0 Then
                    .sRemarks = txtHoldRemarks.Value.Trim.Replace("'", "''")
                Else
                    genFn.RunScript(Me, "ShowError('Warning','Enter Remarks');", True)
                    genFn.RunScript(Me, "datepickerSet();", True)
                    genFn.RunScript(Me, "PopupHold();", True)
                    txtHoldRemarks.Focus()
                    Exit Sub
                End If

                ' The check is on the visible text box, but the stored ID comes from hidEmployee,
                ' so typed text with an empty hidden value still passes with an empty sEmpId.
                If txtHoldEmployee.Value.Trim.Length > 0 Then
                    .sEmpId = hidEmployee.Value.Trim.Replace("'", "''")
                Else
                    .sEmpId = ""
                    genFn.RunScript(Me, "ShowError('Warning','Enter employee');", True)
                    genFn.RunScript(Me, "datepickerSet();", True)
                    genFn.RunScript(Me, "PopupHold();", True)
                    txtHoldEmployee.Focus()
                    Exit Sub
                End If


                ' A value other than "BED" or "LOC" passes this check and leaves both location
                ' fields at the DTO's defaults.
                If hidClPlaceMain.Value.Trim.Length > 0 Then
                    If hidClPlaceMain.Value.Trim = "BED" Then
                        .sbedcode = hidClPlNoMain.Value.Trim.Replace("'", "''")
                        .sCleanedLocation = ""
                    End If
                    If hidClPlaceMain.Value.Trim = "LOC" Then
                        .sCleanedLocation = hidClPlNoMain.Value.Trim.Replace("'", "''")
                        .sbedcode = ""

                    End If
                Else
                    genFn.RunScript(Me, "ShowError('Error','Location and bed is missing....');", True)
                    genFn.RunScript(Me, "datepickerSet();", True)
                    genFn.RunScript(Me, "PopupHold();", True)
                    Exit Sub
                End If

                .cStatus = "H"c

            End With
            yesno = bizObj.updateHoldRequest(dto)
            ' Success clears the remarks and reloads the grid; failure writes the request number
            ' back into the popup label and reopens the popup so the user can retry.
            If yesno = True Then
                genFn.RunScript(Me, "ShowError('Info','Data saved successfully ')", True)
                txtHoldRemarks.Value = ""
                FillGrid()
            Else
                genFn.RunScript(Me, "ShowError('Warning','Failed to Hold');", True)
                lablreqno.InnerText = hidreqno.Value.Trim
                genFn.RunScript(Me, "PopupHold();", True)
                txtHoldRemarks.Focus()

            End If
        Catch ex As Exception
            genFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            genFn.RunScript(Me, "ShowError('Warning','Failed to Hold');", True)
        End Try
    End Sub
End Class
