Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

''' <summary>
''' Patient log page: types and log details are read for the PT_NO request value, and the details
''' list is rebound whenever a log type is chosen through the hidden field and button.
''' </summary>
Public Class EMR_PatientLogDetails
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents ScriptManager2 As Global.System.Web.UI.ScriptManager
    Protected WithEvents updateProgress1 As Global.System.Web.UI.UpdateProgress
    Protected WithEvents rptLogType As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents divFileCategoryList As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents rptPatientLOgDet As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents btLogType As Global.System.Web.UI.WebControls.Button
    Protected WithEvents hidLogType As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Me.Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Gen As New GenFunction
        ' The session check runs on every request, including postbacks, before anything is bound.
        Gen.CheckSession()
        ' Both repeaters are bound only on the first request; after that the details list is
        ' rebound only through btLogType_Click.
        If Not IsPostBack Then
            Dim BLL As New PatientLogBLL
            ' Request.Item searches query string, form, cookies and server variables in turn, so
            ' PT_NO may come from any of them.
            Dim dt As DataTable = BLL.LoadPatientLog(Request.Item("PT_NO"), "")
            rptLogType.DataSource = dt
            rptLogType.DataBind()

            LoadPatientLogDetails("")

        End If
    End Sub

    Private Function LoadPatientLogDetails(ByVal LogType As String) As Boolean
        Dim Gen As New GenFunction
        Dim BLL As New PatientLogBLL
        ' "All" becomes an empty filter, matching what the first load passes.
        If LogType = "All" Then LogType = ""

        Dim dt As DataTable = BLL.LoadPatientLogDetails(Request.Item("PT_NO"), LogType)
        rptPatientLOgDet.DataSource = dt
        rptPatientLOgDet.DataBind()
        ' SetDatatable is requested after every bind so the client script runs against the freshly
        ' rendered rows.
        Gen.RunScript(Me, "SetDatatable();", True)
        Return True
    End Function

    Protected Sub btLogType_Click(sender As Object, e As EventArgs) Handles btLogType.Click
        ' Trimming means a value such as " All " becomes "All", which is then turned into the
        ' empty filter.
        LoadPatientLogDetails(Me.hidLogType.Value.Trim())
    End Sub
End Class
