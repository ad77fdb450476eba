Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

''' <summary>
''' Code-behind of ~/Pharmacy/PharmacyHome.master: the controls that the compiled master builds.
''' </summary>
Partial Public Class Pharmacy_PharmacyHome
    Inherits MasterPage

    ''' <summary>
    ''' ASP.NET fills each field with the control of the same ID in the master's markup, so a field
    ''' renamed without its markup ID stays Nothing. On the page, each ID gains the ctl00_ prefix.
    ''' </summary>
    Protected WithEvents Masterhead As ContentPlaceHolder
    Protected WithEvents ScriptManager_Master1 As ScriptManager
    Protected WithEvents alert1 As ASP.uicomponents_alerts_ascx
    Protected WithEvents hdnIdleTime As HtmlInputHidden
    Protected WithEvents hdnUserWiseOutlet As HtmlInputHidden
    Protected WithEvents lblHospital As HtmlGenericControl
    Protected WithEvents lblHospitalAddress As HtmlGenericControl
    Protected WithEvents lblModuleTitle As HtmlGenericControl
    Protected WithEvents lbloutletName As HtmlGenericControl
    Protected WithEvents hdnType As HtmlInputHidden
    Protected WithEvents divReportMenuSelector As HtmlGenericControl
    Protected WithEvents menuContainer As HtmlGenericControl
    Protected WithEvents ToolBar1 As ASP.uicomponents_toolbar_ascx
    Protected WithEvents DoctorContentPlaceHolder As ContentPlaceHolder
    Protected WithEvents DdlHospital As DropDownList
    ''' <summary>
    ''' hdhocod, hdoutlet and hdcounter are set in the browser from the session's HoCode, PHCode and
    ''' PHCounter. The script finds them by matching the end of the id, so the ctl00_ prefix does
    ''' not get in the way.
    ''' </summary>
    Protected WithEvents hdhocod As HtmlInputHidden
    Protected WithEvents hdoutlet As HtmlInputHidden
    Protected WithEvents hdcounter As HtmlInputHidden
    Protected WithEvents hdoutletname As HtmlInputHidden
    Protected WithEvents hdoutletwise As HtmlInputHidden
    Protected WithEvents form1 As HtmlForm

End Class
