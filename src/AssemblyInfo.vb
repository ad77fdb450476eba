Imports System.Web.Configuration

''' <summary>
''' Product-wide settings that the pages show, read from Web.config's appSettings.
''' </summary>
Public Class AssemblyInfo

    ''' <summary>The product logo's file name under Img/.</summary>
    Public Shared Function GetProductLogo() As String
        Return WebConfigurationManager.AppSettings("ProductLogo")
    End Function

    Public Shared Function GetApplicationFooterNote() As String
        Return WebConfigurationManager.AppSettings("ApplicationFooterNote")
    End Function

End Class
