Imports System.Configuration
Imports System.Reflection

''' <summary>
''' What the master page shows of the product: the logo file and the licence type (the footer's
''' class) from src/web.config's appSettings, the footer note from App.dll's copyright attribute.
''' </summary>
Public Class AssemblyInfo
    Public Shared Function GetProductLogo() As String
        Return ConfigurationManager.AppSettings("ProductLogo")
    End Function

    Public Shared Function GetLicenseType() As String
        Return ConfigurationManager.AppSettings("LicenseType")
    End Function

    Public Shared Function GetApplicationFooterNote() As String
        Return GetType(AssemblyInfo).Assembly.GetCustomAttribute(Of AssemblyCopyrightAttribute)().Copyright
    End Function
End Class
