Option Strict On
Option Explicit On


Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class ClientContactTypeview
    Inherits Global.ClientContactTypeview

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Admin/ClientContactTypeview.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(5) As String
            dependencies(0) = "~/Admin/ClientContactTypeview.aspx"
            dependencies(1) = "~/Admin/ewmenu.ascx"
            dependencies(2) = "~/Admin/ewmenu.ascx.vb"
            dependencies(3) = "~/Admin/masterpage.master"
            dependencies(4) = "~/Admin/masterpage.master.vb"
            dependencies(5) = "~/Admin/ClientContactTypeview.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlContent(ByVal __ctrl As System.Web.UI.Control)
        __ctrl.SetRenderMethodDelegate(New System.Web.UI.RenderMethod(AddressOf __RenderContent))
    End Sub

    Private Sub __RenderContent(ByVal __w As System.Web.UI.HtmlTextWriter, ByVal parameterContainer As System.Web.UI.Control)
        __w.Write(vbCrLf)
        If Global.AspNetMaker9_Travel_System_Centralized.ew_Empty(ClientContactType.Export) Then
            Me.WriteUTF8ResourceString(__w, 20662, 586, True)
            __w.Write(vbCrLf & "ClientContactType_view.ValidateRequired = true; // uses JavaScript validation" & vbCrLf)
            Me.WriteUTF8ResourceString(__w, 21248, 354, True)
        End If
        __w.Write(vbCrLf & "<p class=""aspnetmaker ewTitle"">")
        __w.Write(Language.Phrase("View"))
        __w.Write("&nbsp;")
        __w.Write(Language.Phrase("TblTypeTABLE"))
        __w.Write(ClientContactType.TableCaption)
        __w.Write(vbCrLf & "&nbsp;&nbsp;")
        ClientContactType_view.ExportOptions.Render("body")
        __w.Write(vbCrLf & "</p>" & vbCrLf)
        If Global.AspNetMaker9_Travel_System_Centralized.ew_Empty(ClientContactType.Export) Then
            __w.Write(vbCrLf & "<p class=""aspnetmaker"">" & vbCrLf & "<a href=""")
            __w.Write(ClientContactType_view.ListUrl)
            __w.Write(""">")
            __w.Write(Language.Phrase("BackToList"))
            __w.Write("</a>&nbsp;" & vbCrLf)
            If Security.CanAdd Then
                __w.Write(vbCrLf & "<a href=""")
                __w.Write(ClientContactType_view.AddUrl)
                __w.Write(""">")
                __w.Write(Language.Phrase("ViewPageAddLink"))
                __w.Write("</a>&nbsp;" & vbCrLf)
            End If
            If Security.CanEdit Then
                __w.Write(vbCrLf & "<a href=""")
                __w.Write(ClientContactType_view.EditUrl)
                __w.Write(""">")
                __w.Write(Language.Phrase("ViewPageEditLink"))
                __w.Write("</a>&nbsp;" & vbCrLf)
            End If
            If Security.CanDelete Then
                __w.Write(vbCrLf & "<a href=""")
                __w.Write(ClientContactType_view.DeleteUrl)
                __w.Write(""">")
                __w.Write(Language.Phrase("ViewPageDeleteLink"))
                __w.Write("</a>&nbsp;" & vbCrLf)
            End If
        End If
        __w.Write(vbCrLf & "</p>" & vbCrLf)
        ClientContactType_view.ShowPageHeader()
        ClientContactType_view.ShowMessage()
        __w.Write(vbCrLf & "<p />" & vbCrLf & "<table cellspacing=""0"" class=""ewGrid""><tr><td class=""ewGridContent"">" & vbCrLf & "<div class=""ewGridMiddlePanel"">" & vbCrLf & "<table cellspacing=""0"" class=""ewTable"">" & vbCrLf)
        If ClientContactType.TypeName.Visible Then
            __w.Write(vbCrLf & vbTab & "<tr id=""r_TypeName""")
            __w.Write(ClientContactType.RowAttributes)
            __w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
            __w.Write(ClientContactType.TypeName.FldCaption)
            __w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
            __w.Write(ClientContactType.TypeName.CellAttributes)
            __w.Write(">" & vbCrLf & "<div")
            __w.Write(ClientContactType.TypeName.ViewAttributes)
            __w.Write(">")
            __w.Write(ClientContactType.TypeName.ViewValue)
            __w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
        End If
        If ClientContactType.Sort.Visible Then
            __w.Write(vbCrLf & vbTab & "<tr id=""r_Sort""")
            __w.Write(ClientContactType.RowAttributes)
            __w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
            __w.Write(ClientContactType.Sort.FldCaption)
            __w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
            __w.Write(ClientContactType.Sort.CellAttributes)
            __w.Write(">" & vbCrLf & "<div")
            __w.Write(ClientContactType.Sort.ViewAttributes)
            __w.Write(">")
            __w.Write(ClientContactType.Sort.ViewValue)
            __w.Write("</div>" & vbCrLf & "</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
        End If
        If ClientContactType.Show.Visible Then
            __w.Write(vbCrLf & vbTab & "<tr id=""r_Show""")
            __w.Write(ClientContactType.RowAttributes)
            __w.Write(">" & vbCrLf & vbTab & vbTab & "<td class=""ewTableHeader"">")
            __w.Write(ClientContactType.Show.FldCaption)
            __w.Write("</td>" & vbCrLf & vbTab & vbTab & "<td")
            __w.Write(ClientContactType.Show.CellAttributes)
            __w.Write(">" & vbCrLf)
            If Convert.ToString(ClientContactType.Show.CurrentValue) = "1" Then
                __w.Write(vbCrLf & "<input type=""checkbox"" value=""")
                __w.Write(ClientContactType.Show.ViewValue)
                __w.Write(""" checked onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
            Else
                __w.Write(vbCrLf & "<input type=""checkbox"" value=""")
                __w.Write(ClientContactType.Show.ViewValue)
                __w.Write(""" onclick=""this.form.reset();"" disabled=""disabled"" />" & vbCrLf)
            End If
            __w.Write("</td>" & vbCrLf & vbTab & "</tr>" & vbCrLf)
        End If
        __w.Write(vbCrLf & "</table>" & vbCrLf & "</div>" & vbCrLf & "</td></tr></table>" & vbCrLf & "<p />" & vbCrLf)
        ClientContactType_view.ShowPageFooter()
        If Global.AspNetMaker9_Travel_System_Centralized.ew_Empty(ClientContactType.Export) Then __w.Write(vbCrLf & "<script language=""JavaScript"" type=""text/javascript"">" & vbCrLf & "<!--" & vbCrLf & "// Write your table-specific startup script here" & vbCrLf & "// document.write(""page loaded"");" & vbCrLf & "//-->" & vbCrLf & "</script>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As ClientContactTypeview)
        __ctrl.CodePage = 65001
        __ctrl.MasterPageFile = "masterpage.master"
        Me.InitializeCulture()
        Me.AddContentTemplate("Content", New System.Web.UI.CompiledTemplateBuilder(New System.Web.UI.BuildTemplateMethod(AddressOf __BuildControlContent)))
        Dim parser As System.Web.UI.IParserAccessor = __ctrl
        parser.AddParsedSubObject(New System.Web.UI.LiteralControl(vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -1979293605
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
