' Tests of the view page on the site that ./run.sh test starts, with the seed rows of src/App_Data/schema.sql
Public Class ViewPageTests
    ''' <summary>
    ''' Relative query strings resolve against this base, so Page("?ID=1") fetches the view page for
    ''' ID 1 from the site, which must already be running.
    ''' </summary>
    Private Shared ReadOnly Client As New HttpClient With {.BaseAddress = New Uri("http://127.0.0.1:8080/Admin/ClientContactTypeview.aspx")}

    Private Shared Function Page(query As String) As String
        ' GetStringAsync throws on a non-success status, so each page fetch also checks that the
        ' request succeeded.
        Return Client.GetStringAsync(query).Result
    End Function

    ' Runs SQL on the site's database with the sqlite3 command
    Private Shared Function Sql(command As String) As String
        ' The path climbs from the test output directory to the database the running site reads,
        ' so changes made here affect the pages fetched next.
        Dim run As Process = Process.Start(New ProcessStartInfo("sqlite3", {AppContext.BaseDirectory & "../../../../src/App_Data/app.db", command}) With {.RedirectStandardOutput = True})
        Return run.StandardOutput.ReadToEnd().Trim()
    End Function

    <Fact>
    Public Sub ShowsRecordWithShowCheckedOnlyForOne()
        Dim office As String = Page("?ID=1")
        Assert.Contains("View&nbsp;Table: Client Contact Type", office)
        Assert.Matches("<script type=""text/javascript"">\s*<!--[^<]*var ClientContactType_view = [^<]*ValidateRequired = true;[^<]*</script>", office)
        Assert.Contains(">Back to List</a>", office)
        Assert.Contains("<div>Office</div>", office)
        ' Row 1 (Office) is the only row expected to render its Show value checked; row 2 (Mobile)
        ' renders value 0.
        Assert.Contains("value=""1"" checked ", office)
        Assert.Contains("<a href=""ClientContactTypeview.aspx?ID=1&amp;export=excel"">Export to Excel</a>", office)
        Dim mobile As String = Page("?ID=2")
        Assert.Contains("<div>Mobile</div>", mobile)
        Assert.Contains("value=""0"" onclick", mobile)
    End Sub

    <Theory>
    <InlineData("?ID=99")>
    <InlineData("")>
    Public Sub UnknownOrMissingIdShowsNoRecord(query As String)
        Dim html As String = Page(query)
        Assert.Contains("<p class=""aspnetmaker"">No records found</p>", html)
        ' An empty field cell shows that the fields kept their blank initial values when no row
        ' was found.
        Assert.Matches("<div></div>\s*</td>", html)
    End Sub

    <Theory>
    <InlineData("UPDATE UserLevelPermissions SET Permission = 5", True, True, False)>
    <InlineData("UPDATE UserLevelPermissions SET Permission = 2", False, False, True)>
    <InlineData("DELETE FROM UserLevelPermissions", False, False, False)>
    Public Sub LinksFollowAnonymousPermissionBits(change As String, add As Boolean, edit As Boolean, delete As Boolean)
        ' Keeps the seeded value so that Finally can restore it; INSERT OR REPLACE recreates the
        ' row even after the DELETE case.
        Dim seeded As String = Sql("SELECT Permission FROM UserLevelPermissions WHERE UserLevelID = -2")
        Try
            Sql(change & " WHERE UserLevelID = -2")
            Dim html As String = Page("?ID=1")
            ' 5 is 1+4, which gives Add and Edit; 2 gives Delete only; with no row the permission
            ' stays 0 and no link shows.
            Assert.Equal({add, edit, delete}, {html.Contains(">Add</a>"), html.Contains("edit.aspx?ID=1"">Edit</a>"), html.Contains("delete.aspx?ID=1"">Delete</a>")})
        Finally
            Sql("INSERT OR REPLACE INTO UserLevelPermissions VALUES (-2, 'ClientContactType', " & seeded & ")")
        End Try
    End Sub

    <Fact>
    Public Sub ExportModes()
        Dim print As String = Page("?ID=1&export=print")
        Assert.Contains("<div>Office</div>", print)
        ' Print mode must render the record with no links and no scripts.
        Assert.DoesNotMatch("<a |<script", print)
        For Each export As String() In {({"word", "application/vnd.ms-word", "ClientContactType.doc"}), ({"excel", "application/vnd.ms-excel", "ClientContactType.xls"})}
            ' GetAsync is used instead of Page so that the response headers can be checked.
            Dim response As HttpResponseMessage = Client.GetAsync("?ID=2&export=" & export(0)).Result
            Assert.Equal(export(1), response.Content.Headers.ContentType.MediaType)
            Assert.Equal("attachment", response.Content.Headers.ContentDisposition.DispositionType)
            Assert.Equal(export(2), response.Content.Headers.ContentDisposition.FileName)
            Assert.Contains("<div>Mobile</div>", response.Content.ReadAsStringAsync().Result)
        Next
    End Sub
End Class
