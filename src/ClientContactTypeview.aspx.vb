' The code-behind of ~/Admin/ClientContactTypeview.aspx: shows the record of ClientContactType whose ID is in the query string.
Public Class ClientContactTypeview
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Holds the record that LoadRecord fills in, and the Export value taken straight from the
    ''' query string, which is Nothing when the query has no export.
    ''' </summary>
    Protected ClientContactType As ClientContactTypeTable
    Protected ClientContactType_view As ViewPage
    Protected Language As Phrases
    Protected Security As UserLevelSecurity

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        Language = New Phrases(Server.MapPath("~/Admin/lang/english.xml"))
        Security = New UserLevelSecurity("ClientContactType")
        ClientContactType = New ClientContactTypeTable With {.Export = Request.QueryString("export")}
        ' The record must be loaded before ViewPage is built, because the ViewPage constructor
        ' builds the edit and delete URLs from ClientContactType.ID; when no row matches, ID stays
        ' unset and those URLs carry an empty ID.
        Dim found As Boolean = ClientContactType.LoadRecord(Request.QueryString("ID"))
        ClientContactType_view = New ViewPage(Me)
        If Not found Then ClientContactType_view.Message = Language.Phrase("NoRecord")
        ' Only "word" and "excel" change the response headers; for example, export=excel gives
        ' content type application/vnd.ms-excel and file name ClientContactType.xls, while "print"
        ' renders the page normally.
        If ClientContactType.Export = "word" OrElse ClientContactType.Export = "excel" Then
            Response.ContentType = "application/vnd.ms-" & ClientContactType.Export
            Response.AddHeader("Content-Disposition", "attachment; filename=ClientContactType." & If(ClientContactType.Export = "word", "doc", "xls"))
        End If
    End Sub

    ' The page object: links, messages and export options of the page
    Public Class ViewPage
        Public ReadOnly Page As ClientContactTypeview
        Public ListUrl As String = "ClientContactTypelist.aspx"
        Public AddUrl As String = "ClientContactTypeadd.aspx"
        Public EditUrl, DeleteUrl, PageHeader, Message, PageFooter As String
        Public ExportOptions As ExportOptionList

        Public Sub New(page As ClientContactTypeview)
            Me.Page = page
            EditUrl = KeyUrl("ClientContactTypeedit.aspx")
            DeleteUrl = KeyUrl("ClientContactTypedelete.aspx")
            ExportOptions = New ExportOptionList With {.View = Me}
        End Sub

        ' A page's URL with the record's ID
        Public Function KeyUrl(pageUrl As String) As String
            ' For example, ID 1 and "ClientContactTypeedit.aspx" give
            ' "ClientContactTypeedit.aspx?ID=1".
            Return pageUrl & "?ID=" & HttpUtility.UrlEncode(Page.ClientContactType.ID)
        End Function

        Public Sub ShowPageHeader()
            Write(PageHeader)
        End Sub

        Public Sub ShowMessage()
            Write(Message)
        End Sub

        Public Sub ShowPageFooter()
            Write(PageFooter)
        End Sub

        Private Sub Write(text As String)
            ' Nothing, DBNull or empty text writes no paragraph at all.
            If Not ew_Empty(text) Then Page.Response.Write("<p class=""aspnetmaker"">" & text & "</p>")
        End Sub
    End Class

    ' Links to this page in export mode: printer friendly, Word and Excel
    Public Class ExportOptionList
        Public View As ViewPage

        Public Sub Render(part As String)
            ' In every export mode, including print, no export links are written.
            If Not ew_Empty(View.Page.ClientContactType.Export) Then Return
            For Each export As String() In {({"print", "PrinterFriendly"}), ({"word", "ExportToWord"}), ({"excel", "ExportToExcel"})}
                ' Each link is the view URL with this record's ID plus the export value, with
                ' "&amp;" as the escaped ampersand inside the attribute, and its caption comes
                ' from the language file by phrase id.
                View.Page.Response.Write("<a href=""" & View.KeyUrl("ClientContactTypeview.aspx") & "&amp;export=" & export(0) & """>" & View.Page.Language.Phrase(export(1)) & "</a>&nbsp;&nbsp;")
            Next
        End Sub
    End Class
End Class
