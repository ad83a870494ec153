Imports System.Configuration
Imports System.IO
Imports Xunit

''' <summary>
''' The MRD home page's jobs, through the served site on the sample data of src/App_Data/mrd.sql
''' </summary>
Public Class PageTests

    ''' <summary>
    ''' The postback target for the search button; Field is the naming-container prefix that the
    ''' page's control names carry.
    ''' </summary>
    Private Const Search As String = Site.Field & "btnSearch"

    ''' <summary>Opens the page signed in and searches with the given fields, the others empty</summary>
    Private Shared Function SearchWith(ByVal ParamArray fields() As String) As Site
        ' Every search box is set empty first, so values left on the page never add criteria; the
        ' given id and value pairs then override them.
        Dim site As New Site
        site.Open("MRD/MRDHome.aspx")
        Dim form As New Dictionary(Of String, String)
        For Each id In {"txtSearchPatientID", "txtSearchFullName", "txtSearchMobile", "txtSearchGender", "txtSearchDOB", "txtSearchEmail", "txtSearchNationality", "txtMRDNo"}
            form(Site.Field & id) = ""
        Next
        For i = 0 To fields.Length - 1 Step 2
            form(Site.Field & fields(i)) = fields(i + 1)
        Next
        site.PostBack(Search, "", form)
        Return site
    End Function

    <Fact>
    Public Sub SignedInUserGetsSearchFormAndNoCriteriaWarning()
        ' Opening signed in with no query string already shows the no-criteria warning, with no
        ' doctor label or selector, and the grid's only link has an empty patient id.
        Dim site As New Site
        site.Open("MRD/MRDHome.aspx")
        Assert.EndsWith("/MRD/MRDHome.aspx", site.Address.AbsolutePath)
        Assert.Contains("name=""" & Site.Field & "txtSearchFullName""", site.Html)
        Assert.Contains("ShowError('Warning','Give atleast one search criteria')", site.Html)
        Assert.DoesNotContain("lblDocName", site.Html)
        Assert.DoesNotContain("divDocSel", site.Html)
        Assert.Contains(">Patient ID<", site.Html)
        Assert.Equal({""}, site.PatientIds)
    End Sub

    <Fact>
    Public Sub WithoutSessionEndsOnErrorForm()
        ' Site(False) skips the sign-in stub, so the session holds no UserCode; HttpClient follows
        ' CheckSession's redirect, so Address ends on the error form.
        Dim site As New Site(False)
        site.Open("MRD/MRDHome.aspx")
        Assert.Equal("/ErrorForm.aspx", site.Address.AbsolutePath)
        Assert.Contains("Session Expired.", site.Html)
    End Sub

    <Fact>
    Public Sub SearchesByEachField()
        ' Searching with "1" shows "0000000001" in both the grid and the box, the ten-character
        ' stored form of the number.
        Dim site = SearchWith("txtSearchPatientID", "1")
        Assert.Equal({"0000000001"}, site.PatientIds)
        Assert.Equal("0000000001", site.FieldValue("txtSearchPatientID"))
        Assert.Contains("src='../Img/PatientPhoto/0000000001.png'", site.Html)
        Assert.Contains("MR. JOHN MATHEW", site.Html)
        Assert.Contains(">IP1001<", site.Html)
        ' The expected age counts whole years since the sample birth date, one fewer while today
        ' is before this year's birthday, as date_part('year', age(...)) does in the query.
        Dim age = DateTime.Today.Year - 1980 - If(DateTime.Today < New DateTime(DateTime.Today.Year, 5, 12), 1, 0)
        Assert.Contains(">" & age & "<", site.Html)

        Assert.Equal({"0000000003"}, SearchWith("txtSearchFullName", "NAIR").PatientIds)
        Assert.Equal({"0000000014"}, SearchWith("txtSearchMobile", "2000014").PatientIds)
        ' The rows come back in pt_no order because the query orders by pt_no.
        Assert.Equal({"0000000002", "0000000004", "0000000006", "0000000008", "0000000010", "0000000012"}, SearchWith("txtSearchGender", "F").PatientIds)
        Assert.Equal({"0000000003"}, SearchWith("txtSearchDOB", "25/01/1990").PatientIds)
        Assert.Equal({"0000000004"}, SearchWith("txtSearchEmail", "anita.menon").PatientIds)
        Assert.Equal({"0000000014"}, SearchWith("txtSearchNationality", "EMIRATI").PatientIds)
        site = SearchWith("txtMRDNo", "MRD1005")
        Assert.Equal({"0000000005"}, site.PatientIds)
        Assert.Contains("src='../Img/nophoto.png'", site.Html)
        ' Two boxes combine with AND, so only the one INDIAN patient whose name also holds KUMAR
        ' remains.
        Assert.Equal({"0000000005"}, SearchWith("txtSearchNationality", "INDIAN", "txtSearchFullName", "KUMAR").PatientIds)
        Assert.Equal({"0000000001", "0000000003", "0000000005"}, SearchWith("txtDoctor", "samuel").PatientIds)
    End Sub

    <Fact>
    Public Sub WarnsOfNoCriteriaNoMatchAndBadDate()
        Dim site = SearchWith()
        Assert.Contains("ShowError('Warning','Give atleast one search criteria')", site.Html)
        Assert.Equal({""}, site.PatientIds)

        site = SearchWith("txtSearchFullName", "NOBODY")
        Assert.Contains("ShowError('Warning','No patient found in given criteria')", site.Html)
        Assert.Equal({""}, site.PatientIds)

        site = SearchWith("txtSearchDOB", "1990-01-25")
        Assert.Contains("ShowError('Warning','Invalid date format')", site.Html)
        Assert.Empty(site.PatientIds)
    End Sub

    <Fact>
    Public Sub SearchesFromTheAddressAndLogsAMissingValue()
        Dim site As New Site
        ' SearchBy and SearchValue in the query string run a search on first load, and the value
        ' shows upper-cased in the name box.
        site.Open("MRD/MRDHome.aspx?SearchBy=patient%20name&SearchValue=rahul")
        Assert.Equal({"0000000003"}, site.PatientIds)
        Assert.Equal("RAHUL", site.FieldValue("txtSearchFullName"))

        Dim log = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "src", "App_Data", "Log.txt")
        ' The log's length before the request is kept so that only the text the failing request
        ' appends is read afterwards.
        Dim before = If(File.Exists(log), New FileInfo(log).Length, 0)
        ' SearchBy with no SearchValue sends the user to the error form and logs the null
        ' reference raised in Page_Load.
        site.Open("MRD/MRDHome.aspx?SearchBy=mobile")
        Assert.Equal("/ErrorForm.aspx", site.Address.AbsolutePath)
        Assert.Contains("Failed to Load Search Appointment Details.", site.Html)
        Using reader As New StreamReader(log)
            reader.BaseStream.Seek(before, SeekOrigin.Begin)
            Assert.Contains("Method : Page_Load , Exception: Object reference not set", reader.ReadToEnd)
        End Using
    End Sub

    <Fact>
    Public Sub ClearEmptiesFieldsAndGrid()
        Dim site = SearchWith("txtSearchFullName", "MATHEW", "txtSearchGender", "M")
        Assert.Equal({"0000000001"}, site.PatientIds)
        ' Clear posts only its event target over the current inputs; it empties both boxes and the
        ' grid without raising the no-criteria warning.
        site.PostBack(Site.Field & "btnClear")
        Assert.Equal("", site.FieldValue("txtSearchFullName"))
        Assert.Equal("", site.FieldValue("txtSearchGender"))
        Assert.Equal({""}, site.PatientIds)
        Assert.DoesNotContain("Give atleast one search criteria", site.Html)
    End Sub

    <Fact>
    Public Sub PagesThroughALongResult()
        ' The grid shows twelve rows a page, and Page$2 is the grid's postback argument for moving
        ' to the second page, which holds the two remaining matches.
        Dim site = SearchWith("txtSearchMobile", "+97150")
        Assert.Equal(Enumerable.Range(1, 12).Select(Function(n) n.ToString("0000000000")), site.PatientIds)
        site.PostBack(Site.Field & "grdPatients", "Page$2")
        Assert.Equal({"0000000013", "0000000014"}, site.PatientIds)
    End Sub

    <Fact>
    Public Sub MrdNoColumnFollowsTheSetting()
        Dim site = SearchWith("txtMRDNo", "MRD1005")
        ' The test reads the same MrdNoRights setting that MRDSettingsBLL reads, so it holds
        ' either way: the header and the patient's MRD number show together or not at all.
        Dim shown = CBool(ConfigurationManager.AppSettings("MrdNoRights"))
        Assert.Equal(shown, site.Html.Contains(">MRD No<"))
        Assert.Equal(shown, site.Html.Contains(">MRD1005<"))
    End Sub

End Class
