Imports System.Web.UI.HtmlControls

Namespace ASP
Partial Public Class insurance_autoallocation_aspx

    ' Two changes that Mono's System.Web loses between postbacks, where the generated builders set the
    ' value before view state is tracked:
    ' - HtmlControl.Style keeps the style that the builder set; after view state brings back a changed
    '   style, Style("display") = the builder's value writes nothing. Reading each style attribute
    '   back before the events run lets the code-behind's display changes through.
    ' - HtmlInputCheckBox.Checked = False only removes the attribute, which view state does not record,
    '   so a box that the builder ticked comes back ticked where no post says otherwise (a disabled
    '   box). Setting the attribute to Nothing before the state is saved records it.

    Protected Overrides Sub OnPreLoad(ByVal e As EventArgs)
        MyBase.OnPreLoad(e)
        If IsPostBack Then ForEachHtmlControl(Me, Sub(c) If c.Attributes("style") IsNot Nothing Then c.Attributes("style") = c.Attributes("style"))
    End Sub

    Protected Overrides Sub OnPreRenderComplete(ByVal e As EventArgs)
        MyBase.OnPreRenderComplete(e)
        ForEachHtmlControl(Me, Sub(c)
                                   Dim box As HtmlInputCheckBox = TryCast(c, HtmlInputCheckBox)
                                   If box IsNot Nothing AndAlso Not box.Checked Then box.Attributes("checked") = Nothing
                               End Sub)
    End Sub

    Private Shared Sub ForEachHtmlControl(ByVal parent As Control, ByVal action As Action(Of HtmlControl))
        For Each child As Control In parent.Controls
            If TypeOf child Is HtmlControl Then action(DirectCast(child, HtmlControl))
            ForEachHtmlControl(child, action)
        Next
    End Sub

End Class
End Namespace
