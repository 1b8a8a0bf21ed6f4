' Stand-in for Telerik UI for ASP.NET AJAX, which no package registry serves: only the members the
' import-errors page calls. Ajax partial updates are client-side work of that library, so here
' every postback is an ordinary full postback.

Namespace Telerik.Web
    Public Class SkinRegistrar
        Public Shared Function GetWebResourceUrl(ByVal page As Page, ByVal type As Type, ByVal resourceName As String) As String
            Return page.ClientScript.GetWebResourceUrl(type, resourceName)
        End Function
    End Class
End Namespace

Namespace Telerik.Web.UI
    Public Class RadScriptManager
        Inherits Control

        Public Property AsyncPostBackTimeout As Integer
    End Class

    ''' <summary>Holds its Ajax settings and renders nothing.</summary>
    Public Class RadAjaxManager
        Inherits WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        End Sub
    End Class

    Public Class AjaxSettingsCollection
        Inherits List(Of AjaxSetting)
    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits List(Of AjaxUpdatedControl)
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

    Public Class RadCodeBlock
        Inherits Control
    End Class
End Namespace
