Imports Cylaza.Mediware.CAS.Core

Namespace ASP
    ''' <summary>The class of src/UIComponents/ToolBar.ascx, which renders a button per ToolButtonList item.</summary>
    Public Class uicomponents_toolbar_ascx
        Inherits System.Web.UI.UserControl

        ' Autohide keeps the bar hidden until it is hovered; ShowCaption writes each button's caption.
        Public Property Autohide As Boolean
        Public Property ShowCaption As Boolean
        Public Property ToolButtonList As New List(Of ToolBarButton)
    End Class
End Namespace
