' Shows the washing requests returned for the session's HoCode in a repeater and exposes a
' page-level web method that marks one request Accepted or Rejected. On first load the page checks
' the session and binds the list; the web method is shared, so it works without page state.
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.HtmlControls
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.Script.Services

Imports Cylaza.Sysatro.CAS.Domain


Partial Class Laundry_WashingRequestView
    Inherits System.Web.UI.Page

    Dim _genFun As New GenFunction

    ''' <summary>
    ''' The session check runs on every request, but the list is bound only on first load, so
    ''' postbacks keep the repeater's existing view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()
        If (Not Page.IsPostBack) Then
            FillEditRepeater()
        End If
    End Sub
    Public Sub FillEditRepeater()
        Try
            Dim _dtTobind As New DataTable
            Dim _dtItems As DataTable

            ' These columns give the repeater an empty source to bind when there are no requests,
            ' so it still renders.
            _dtTobind.Columns.Add("WRC_SLNO")
            _dtTobind.Columns.Add("RequestDate")
            _dtTobind.Columns.Add("FrmName")
            _dtTobind.Columns.Add("FrmType")
            _dtTobind.Columns.Add("RequestedBy")
            _dtTobind.Columns.Add("WashItems")
            _dtTobind.Columns.Add("IronItems")
            _dtTobind.Columns.Add("UserName")

            Dim _domainobj As New Cylaza.Sysatro.CAS.Domain.LaundryBLL
            _dtItems = _domainobj.GetWahingListforAcceptReject(Trim(Session("HoCode")))
            If _dtItems.Rows.Count > 0 Then
                rptEditSelection.DataSource = _dtItems
                rptEditSelection.DataBind()
                ' The paging script is registered only when rows exist. The header then carries
                ' the count, so three rows give "Washing Requests (3)".
                _genFun.RunScript(Me, "setPageNation2();", True)
                hidRequests.Value = "Washing Requests (" & _dtItems.Rows.Count.ToString & ")"

                Exit Sub
            Else

                rptEditSelection.DataSource = _dtTobind
                rptEditSelection.DataBind()
                hidRequests.Value = "Washing Requests"
            End If
            Exit Sub
        Catch ex As Exception
            ' The error is logged with the method name and raw URL and is not rethrown, so the
            ' page still renders.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ' Called by CallAcceptReject with the clicked row's WRC_SLNO; True when the pending request was updated.
    <WebMethod()> _
    Public Shared Function AcceptRejectRequest(ByVal wrcSlno As Integer, ByVal accept As Boolean) As Boolean
        Dim _domainobj As New Cylaza.Sysatro.CAS.Domain.LaundryBLL
        ' With accept False the status is "Rejected". The result is True only when the update
        ' returns a count above zero.
        Return _domainobj.UpdateWashingRequestStatus(wrcSlno, If(accept, "Accepted", "Rejected")) > 0
    End Function
End Class
