Imports System.Web.UI

Namespace ASP

    ''' <summary>
    ''' The alerts user control (~/UIComponents/Alerts.ascx) for the module it is placed in.
    ''' </summary>
    Public Class uicomponents_alerts_ascx
        Inherits UserControl

        ''' <summary>
        ''' Written out as the div's data-module attribute; on the pharmacy master it is PB, as the
        ''' tests check.
        ''' </summary>
        Public Property CurrentModule As String

        ''' <summary>
        ''' Replaces the base rendering without calling it, so only an empty div with the ClientID
        ''' and module code reaches the page, and no child of the control is rendered.
        ''' </summary>
        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            writer.AddAttribute("data-module", CurrentModule)
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            writer.RenderEndTag()
        End Sub

    End Class

    ''' <summary>
    ''' The toolbar user control (~/UIComponents/ToolBar.ascx).
    ''' </summary>
    Public Class uicomponents_toolbar_ascx
        Inherits UserControl

        Public Property Autohide As Boolean
        Public Property ShowCaption As Boolean

        Protected Overrides Sub Render(writer As HtmlTextWriter)
            writer.AddAttribute(HtmlTextWriterAttribute.Id, ClientID)
            ' Boolean.ToString gives True or False; lowercasing makes the attribute values true or
            ' false.
            writer.AddAttribute("data-autohide", Autohide.ToString().ToLowerInvariant())
            writer.AddAttribute("data-showcaption", ShowCaption.ToString().ToLowerInvariant())
            writer.RenderBeginTag(HtmlTextWriterTag.Div)
            writer.RenderEndTag()
        End Sub

    End Class

End Namespace
