' Builds and renders the pharmacy master page: a head placeholder named Masterhead, then a form
' holding a script manager, alert and toolbar user controls, hospital and module headings, an
' outlet label, a hospital drop-down, several hidden inputs and a second placeholder named
' DoctorContentPlaceHolder. FrameworkInitialize binds the shared string resource and then calls
' __BuildControlTree, which calls one builder per control. Each builder creates its control,
' stores it in the member of the same name, sets attributes and returns it to the parent. Two
' render delegates, __RenderMasterPage and __Renderform1, then interleave literal markup, resource
' slices, session values and children picked by index. The order in which children are added must
' therefore match the indexes those delegates read.
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Master page class derived from Pharmacy_PharmacyHome; it only assembles and renders
    ''' controls, and the members it assigns, such as Masterhead or DdlHospital, are declared
    ''' outside this file.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class pharmacy_pharmacyhome_master
        Inherits Global.Pharmacy_PharmacyHome

        ''' <summary>
        ''' Holds the template for the Masterhead placeholder; __BuildControlMasterhead overwrites
        ''' it from ContentTemplates whenever a content page supplies that collection.
        ''' </summary>
        Private __Template_Masterhead As ITemplate
        Private __Template_DoctorContentPlaceHolder As ITemplate
        ''' <summary>
        ''' Shared flag, so ReadStringResource runs only on the first construction and every later
        ''' instance reuses __stringResource.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Resource blob that WriteUTF8ResourceString reads by offset and length in both render
        ''' methods; it is bound to each instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __stringResource As Object

        <DebuggerNonUserCode>
        Public Sub New()
            ' AppRelativeVirtualPath is the base against which relative URLs in this master page
            ' are resolved.
            Me.AppRelativeVirtualPath = "~/Pharmacy/PharmacyHome.master"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                __initialized = True
            End If
            ' Registers both placeholder names so that content pages with Content controls for
            ' Masterhead and DoctorContentPlaceHolder are matched to this master.
            ContentPlaceHolders.Add("masterhead")
            ContentPlaceHolders.Add("doctorcontentplaceholder")
        End Sub

        ''' <summary>
        ''' TemplateInstance.Single lets controls declared inside the supplied template be reached
        ''' directly, since the template is instantiated at most once.
        ''' </summary>
        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_Masterhead As ITemplate
            Get
                Return __Template_Masterhead
            End Get
            Set(value As ITemplate)
                __Template_Masterhead = value
            End Set
        End Property

        <TemplateContainer(GetType(MasterPage))>
        <TemplateInstance(TemplateInstance.Single)>
        Public Overridable Property Template_DoctorContentPlaceHolder As ITemplate
            Get
                Return __Template_DoctorContentPlaceHolder
            End Get
            Set(value As ITemplate)
                __Template_DoctorContentPlaceHolder = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the content page's "Masterhead" template when one exists. Otherwise the placeholder
        ''' keeps its default content, a line break plus spaces. When ContentTemplates is Nothing,
        ''' any template already set through the property is used instead.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlMasterhead() As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            Masterhead = ctrl
            ctrl.ID = "Masterhead"
            If ContentTemplates IsNot Nothing Then
                __Template_Masterhead = ContentTemplates("Masterhead")
            End If
            If __Template_Masterhead IsNot Nothing Then
                InstantiateInContentPlaceHolder(ctrl, __Template_Masterhead)
            Else
                Dim parser As IParserAccessor = ctrl
                parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            End If
            Return ctrl
        End Function

        ''' <summary>
        ''' This ScriptManager becomes the form's first child (Controls(0)), so it renders ahead of
        ''' every other control in the form.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlScriptManager_Master1() As ScriptManager
            Dim ctrl As New ScriptManager()
            ScriptManager_Master1 = ctrl
            ctrl.ID = "ScriptManager_Master1"
            Return ctrl
        End Function

        ''' <summary>
        ''' InitializeAsUserControl binds the user control to the page before its ID and
        ''' CurrentModule ("PB") are set.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlalert1() As uicomponents_alerts_ascx
            Dim ctrl As New uicomponents_alerts_ascx()
            alert1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "alert1"
            ctrl.CurrentModule = "PB"
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdnIdleTime() As HtmlInputHidden
            ' Each hidden input gets Value = "" explicitly, so it posts an empty string rather
            ' than having no value attribute.
            Dim ctrl As New HtmlInputHidden()
            hdnIdleTime = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIdleTime"
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdnUserWiseOutlet() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnUserWiseOutlet = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnUserWiseOutlet"
            ctrl.Value = ""
            Return ctrl
        End Function

        ''' <summary>
        ''' The literal child becomes the h1's inner text; the HospName class and inline margin
        ''' style shape the header line.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControllblHospital() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("h1")
            lblHospital = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "HospName")
            ctrl.ID = "lblHospital"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 5px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Hospital Name"))
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblHospitalAddress() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("h2")
            lblHospitalAddress = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "HospAddress")
            ctrl.ID = "lblHospitalAddress"
            ctrl.Visible = True
            ' The negative top margin pulls the address h2 up under the hospital name, and the
            ' 10px left margin indents it.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px;margin-top: -14px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Address, City, State.  55501234"))
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControllblModuleTitle() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("h1")
            lblModuleTitle = ctrl
            ctrl.ID = "lblModuleTitle"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "ModuleName")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(" Pharmacy billing"))
            Return ctrl
        End Function

        ''' <summary>
        ''' A clickable span: its onclick calls the client-side changeOutlet(), and the title tells
        ''' the user that clicking changes the outlet.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControllbloutletName() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("span")
            lbloutletName = ctrl
            ctrl.ID = "lbloutletName"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "DropDownPanel")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("title", "Current outlet. Click here to change outLet")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("onclick", "changeOutlet();")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: normal; color: black;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike the other hidden inputs, hdnType gets no explicit Value.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhdnType() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdnType = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnType"
            Return ctrl
        End Function

        ''' <summary>
        ''' The menu selector div starts with "Menu area" text as its only child, between line
        ''' breaks.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControldivReportMenuSelector() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            divReportMenuSelector = ctrl
            ctrl.ID = "divReportMenuSelector"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "CommonMenuSelector LGBorder LGShadow ac-container")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        Menu area" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlmenuContainer() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("section")
            menuContainer = ctrl
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "ac-container")
            ctrl.ID = "menuContainer"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbTab & vbTab))
            Return ctrl
        End Function

        ''' <summary>
        ''' Autohide and ShowCaption are set right after InitializeAsUserControl and before the
        ''' toolbar is added to the form.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlToolBar1() As uicomponents_toolbar_ascx
            Dim ctrl As New uicomponents_toolbar_ascx()
            ToolBar1 = ctrl
            ctrl.InitializeAsUserControl(Me.Page)
            ctrl.ID = "ToolBar1"
            ctrl.Autohide = True
            ctrl.ShowCaption = True
            Return ctrl
        End Function

        ''' <summary>
        ''' Same pattern as __BuildControlMasterhead, but for the "DoctorContentPlaceHolder" key.
        ''' Its default content is spaces plus two line breaks.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlDoctorContentPlaceHolder() As ContentPlaceHolder
            Dim ctrl As New ContentPlaceHolder()
            DoctorContentPlaceHolder = ctrl
            ctrl.ID = "DoctorContentPlaceHolder"
            If ContentTemplates IsNot Nothing Then
                __Template_DoctorContentPlaceHolder = ContentTemplates("DoctorContentPlaceHolder")
            End If
            If __Template_DoctorContentPlaceHolder IsNot Nothing Then
                InstantiateInContentPlaceHolder(ctrl, __Template_DoctorContentPlaceHolder)
            Else
                Dim parser As IParserAccessor = ctrl
                parser.AddParsedSubObject(New LiteralControl("     " & vbCrLf & vbCrLf))
            End If
            Return ctrl
        End Function

        ''' <summary>
        ''' Default first entry for DdlHospital. Value "0" with "--Select--" lets client or server
        ''' code tell "nothing chosen" apart from a real selection.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlSelectItem() As ListItem
            Dim item As New ListItem()
            item.Value = "0"
            item.Text = "--Select--"
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControlDdlHospitalItems(__ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControlSelectItem()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode>
        Private Function __BuildControlDdlHospital() As DropDownList
            Dim ctrl As New DropDownList()
            DdlHospital = ctrl
            ' The skin is applied before the ID, class and width are set, so these explicit
            ' settings override any skin values for the same properties.
            ctrl.ApplyStyleSheetSkin(Me.Page)
            ctrl.ID = "DdlHospital"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "chooseCombo")
            ' 100.0 with UnitType.Percentage renders as width:100%, filling the drop-down's
            ' container.
            ctrl.Width = New Unit(100.0R, UnitType.Percentage)
            __BuildControlDdlHospitalItems(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdhocod() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdhocod = ctrl
            ctrl.ID = "hdhocod"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdoutlet() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdoutlet = ctrl
            ctrl.ID = "hdoutlet"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdcounter() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdcounter = ctrl
            ctrl.ID = "hdcounter"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdoutletname() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdoutletname = ctrl
            ctrl.ID = "hdoutletname"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlhdoutletwise() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            hdoutletwise = ctrl
            ctrl.ID = "hdoutletwise"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.Value = ""
            Return ctrl
        End Function

        ''' <summary>
        ''' Adds children in a fixed order that __Renderform1 addresses by index: 0 ScriptManager, 1
        ''' alert1, 2 hdnIdleTime, 3 hdnUserWiseOutlet, 4 lblHospital, 5 lblHospitalAddress, 6
        ''' lblModuleTitle, 7 lbloutletName, 8 hdnType, 9 divReportMenuSelector, 10 menuContainer,
        ''' 11 ToolBar1, 12 DoctorContentPlaceHolder, 13 DdlHospital, 14–18 the hd* hidden inputs.
        ''' Adding or removing a call here shifts every later index.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim ctlScriptManager As ScriptManager = __BuildControlScriptManager_Master1()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(ctlScriptManager)
            Dim ctlAlert As uicomponents_alerts_ascx = __BuildControlalert1()
            parser.AddParsedSubObject(ctlAlert)
            Dim ctlIdleTime As HtmlInputHidden = __BuildControlhdnIdleTime()
            parser.AddParsedSubObject(ctlIdleTime)
            Dim ctlUserWiseOutlet As HtmlInputHidden = __BuildControlhdnUserWiseOutlet()
            parser.AddParsedSubObject(ctlUserWiseOutlet)
            Dim ctlHospital As HtmlGenericControl = __BuildControllblHospital()
            parser.AddParsedSubObject(ctlHospital)
            Dim ctlHospitalAddress As HtmlGenericControl = __BuildControllblHospitalAddress()
            parser.AddParsedSubObject(ctlHospitalAddress)
            Dim ctlModuleTitle As HtmlGenericControl = __BuildControllblModuleTitle()
            parser.AddParsedSubObject(ctlModuleTitle)
            Dim ctlOutletLabel As HtmlGenericControl = __BuildControllbloutletName()
            parser.AddParsedSubObject(ctlOutletLabel)
            Dim ctlType As HtmlInputHidden = __BuildControlhdnType()
            parser.AddParsedSubObject(ctlType)
            Dim ctlMenuSelector As HtmlGenericControl = __BuildControldivReportMenuSelector()
            parser.AddParsedSubObject(ctlMenuSelector)
            Dim ctlMenuContainer As HtmlGenericControl = __BuildControlmenuContainer()
            parser.AddParsedSubObject(ctlMenuContainer)
            Dim ctlToolBar As uicomponents_toolbar_ascx = __BuildControlToolBar1()
            parser.AddParsedSubObject(ctlToolBar)
            Dim ctlDoctorContent As ContentPlaceHolder = __BuildControlDoctorContentPlaceHolder()
            parser.AddParsedSubObject(ctlDoctorContent)
            Dim ctlHospitalList As DropDownList = __BuildControlDdlHospital()
            parser.AddParsedSubObject(ctlHospitalList)
            Dim ctlHoCode As HtmlInputHidden = __BuildControlhdhocod()
            parser.AddParsedSubObject(ctlHoCode)
            Dim ctlOutlet As HtmlInputHidden = __BuildControlhdoutlet()
            parser.AddParsedSubObject(ctlOutlet)
            Dim ctlCounter As HtmlInputHidden = __BuildControlhdcounter()
            parser.AddParsedSubObject(ctlCounter)
            Dim ctlOutletName As HtmlInputHidden = __BuildControlhdoutletname()
            parser.AddParsedSubObject(ctlOutletName)
            Dim ctlOutletWise As HtmlInputHidden = __BuildControlhdoutletwise()
            parser.AddParsedSubObject(ctlOutletWise)
            ' The delegate replaces the form's default child-by-child rendering, so __Renderform1
            ' decides where each child appears among the static markup.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Renderform1))
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes the form body. WriteUTF8ResourceString copies a slice of the shared resource
        ''' given a start offset and a length. The slices are contiguous: each offset is the
        ''' previous offset plus its length, for example 0+423=423 and 423+952=1375. A slice resized
        ''' in one place shifts every later offset, including those in __RenderMasterPage, which
        ''' continue from 4807.
        ''' </summary>
        Private Sub __Renderform1(__w As HtmlTextWriter, parameterContainer As Control)
            __w.Write(vbCrLf)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf)
            parameterContainer.Controls(1).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 423, True)
            parameterContainer.Controls(2).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(3).RenderControl(__w)
            __w.Write(vbCrLf & vbTab & "<div id=""DivProductLogo"" >" & vbCrLf & "        <img src=""../Img/")
            ' The product logo file name comes from AssemblyInfo and is placed directly after
            ' "../Img/" in the img src.
            __w.Write(Global.AssemblyInfo.GetProductLogo())
            __w.Write(""" style=""height: 57px;padding-left: 7px;"" border=""0""/>" & vbCrLf & "    </div>" & vbCrLf & "    <div id=""DivHospitalInfo"" >" & vbCrLf & "    " & vbTab)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "        ")
            parameterContainer.Controls(6).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 423, 952, True)
            parameterContainer.Controls(7).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 1375, 539, True)
            ' Shows UserRealName when its trimmed length is above zero, and UserName otherwise.
            ' For example, "   " trims to length 0, so UserName is used. ProperCase turns
            ' "PHARMACY USER" into "Pharmacy User". The chosen value is written untrimmed.
            __w.Write(StrConv(CStr(IIf(Me.Session("UserRealName").ToString().Trim().Length > 0, Me.Session("UserRealName"), Me.Session("UserName"))), VbStrConv.ProperCase))
            __w.Write("</span><br/>" & vbCrLf & "                <span class=""TextNormal"">")
            ' The designation is also written in ProperCase.
            __w.Write(StrConv(CStr(Me.Session("Designation")), VbStrConv.ProperCase))
            Me.WriteUTF8ResourceString(__w, 1914, 527, True)
            ' Repeats the name choice of the earlier line for a second spot in the markup.
            __w.Write(StrConv(CStr(IIf(Me.Session("UserRealName").ToString().Trim().Length > 0, Me.Session("UserRealName"), Me.Session("UserName"))), VbStrConv.ProperCase))
            __w.Write("</span>            " & vbCrLf & "    </div>" & vbCrLf & "    <div id=""DivServerTime"" style=""right: 13%"">                    " & vbCrLf & "         <span id='spnServerDate' class='ServerDate'>")
            ' InvariantCulture keeps English day and month names whatever the server culture is.
            ' The pattern gives a two-digit day, full weekday, abbreviated month and four-digit
            ' year.
            __w.Write(DateTime.Today.ToString("dd dddd, MMM yyyy", CultureInfo.InvariantCulture))
            __w.Write("  </span>        " & vbCrLf & "         <span id='spnServerTime' class='ServerTime'>")
            ' "hh:mm tt" is 12-hour time with an AM/PM marker, taken from the server clock at
            ' render time.
            __w.Write(DateTime.Now.ToString("hh:mm tt", CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 2441, 383, True)
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf & "      " & vbCrLf & "    <!--For Menu Display-->" & vbCrLf & "    ")
            parameterContainer.Controls(9).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 2824, 571, True)
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "</div>" & vbCrLf)
            parameterContainer.Controls(11).RenderControl(__w)
            __w.Write(vbCrLf)
            parameterContainer.Controls(12).RenderControl(__w)
            __w.Write("   " & vbCrLf & " " & vbCrLf & "<div id=""FooterDiv"" style=""line-height: normal;"">" & vbCrLf & "        <p style =""margin-top :5px;"">" & vbCrLf & "            ")
            ' The footer note comes from AssemblyInfo and is written inside the footer paragraph
            ' opened just before.
            __w.Write(Global.AssemblyInfo.GetApplicationFooterNote())
            Me.WriteUTF8ResourceString(__w, 3395, 429, True)
            ' Controls(13), the hospital drop-down, renders inside the resource markup of the
            ' surrounding slices, ahead of the five hidden inputs at indexes 14 through 18.
            parameterContainer.Controls(13).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 3824, 418, True)
            parameterContainer.Controls(14).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(15).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(16).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(17).RenderControl(__w)
            __w.Write(vbCrLf & "                    ")
            parameterContainer.Controls(18).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 4242, 565, True)
        End Sub

        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As pharmacy_pharmacyhome_master)
            ' The builder order here fixes the page's two children; the form builder in turn
            ' builds all nineteen form children.
            Dim ctlMasterhead As ContentPlaceHolder = __BuildControlMasterhead()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(ctlMasterhead)
            ' Masterhead is added before the form, so it is Controls(0) and the form is
            ' Controls(1) in __RenderMasterPage.
            Dim ctlForm As HtmlForm = __BuildControlform1()
            parser.AddParsedSubObject(ctlForm)
            ' The page itself renders through __RenderMasterPage, which writes the html, head and
            ' body wrappers around the two children.
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderMasterPage))
        End Sub

        ''' <summary>
        ''' Writes the outer document. Session values PHCounter, PHCode and HoCode are written
        ''' straight into client script between single quotes. Writing a missing session entry
        ''' through HtmlTextWriter.Write(Object) produces nothing, so the script sees ''. For
        ''' example, an absent PHCounter makes the later "'...'.length == 0" test true.
        ''' </summary>
        Private Sub __RenderMasterPage(__w As HtmlTextWriter, parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 4807, 1319, False)
            ' The text that follows starts with "' != \"\")", so the script compares this counter
            ' with an empty string before calling ShowNotification.
            __w.Write(Me.Session("PHCounter"))
            __w.Write("' != """") {" & vbCrLf & "            ShowNotification('../Pharmacy/PharmacyAjaxRequest.aspx?ReqType=PH_Notification');" & vbCrLf & "        }" & vbCrLf & "        setInterval(function () {" & vbCrLf & "            if ('")
            __w.Write(Me.Session("PHCounter"))
            Me.WriteUTF8ResourceString(__w, 6126, 13845, True)
            __w.Write(Me.Session("PHCounter"))
            Me.WriteUTF8ResourceString(__w, 19971, 3550, True)
            __w.Write(Me.Session("PHCode"))
            ' PHCode is closed here, then the same counter value is placed on the DdlCounter
            ' element's data-counter attribute.
            __w.Write("');" & vbCrLf & "        $('#DdlCounter').attr('data-counter', '")
            __w.Write(Me.Session("PHCounter"))
            __w.Write("');" & vbCrLf & "        if ('")
            __w.Write(Me.Session("PHCounter"))
            __w.Write("'.length == 0 || '")
            __w.Write(Me.Session("PHCode"))
            Me.WriteUTF8ResourceString(__w, 23521, 6735, True)
            __w.Write(Me.Session("HoCode"))
            Me.WriteUTF8ResourceString(__w, 30256, 14009, True)
            ' Masterhead renders before the closing head tag, so a content page's Masterhead
            ' content ends up inside the head.
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & "</head>" & vbCrLf & "<body id='FullPage'>" & vbCrLf)
            parameterContainer.Controls(1).RenderControl(__w)
            __w.Write(vbCrLf & "    <p>" & vbCrLf & "&nbsp;</p>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
        End Sub

    End Class

End Namespace
