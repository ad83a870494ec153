Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

''' <summary>
''' The Core and Domain classes as the page calls them, against the PostgreSQL database that run.sh loads
''' </summary>
Public Class DomainTests

    ''' <summary>
    ''' RetrieveAsDt puts the criteria text straight before " 1 = 1", so each criteria string here
    ''' ends with AND, with or without a trailing space, as the page builds it.
    ''' </summary>
    <Fact>
    Public Sub RetrieveAsDtTakesThePageCriteria()
        Dim dt = New MRDBLL().RetrieveAsDt(" ptc_ptname like '%MATHEW%' AND ", "ADMIN", "")
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("0000000001", dt.Rows(0)("PtNo"))
        Assert.Equal("0000000001.png", dt.Rows(0)("PTPHOTO"))

        ' Unquoted identifiers are case-insensitive in PostgreSQL, so PTD_DOB matches the ptd_dob
        ' column.
        dt = New MRDBLL().RetrieveAsDt(" PTD_DOB = to_date('25/01/1990','dd/mm/yyyy') AND", "ADMIN", "")
        Assert.Equal("0000000003", dt.Rows(0)("PtNo"))
        Assert.Equal(1, dt.Rows.Count)

        ' A number that matches no row still yields every aliased column, because Fill takes the
        ' table's schema from the query itself.
        dt = New MRDBLL().RetrieveAsDt("PT_no='0000000000' AND ", "ADMIN", "")
        Assert.Equal(0, dt.Rows.Count)
        For Each name In {"PtNo", "PTC_MRDSERNO", "PTPHOTO", "Salutation", "PtFullName", "PtGender", "PtAge", "PtMobile", "PtEmail", "PtNationality", "Vsc_Slno", "ptc_ipnumber"}
            Assert.True(dt.Columns.Contains(name), name)
        Next
    End Sub

    <Fact>
    Public Sub GetUserWiseDoctorsKeepsToTheHospital()
        ' user_code filters the doctors, so the same hospital gives ADMIN its two sample doctors
        ' and an unknown user none.
        Assert.Equal(2, New DoctorBLL().GetUserWiseDoctors("ADMIN", "", "H1").Rows.Count)
        Assert.Equal(0, New DoctorBLL().GetUserWiseDoctors("NOBODY", "", "H1").Rows.Count)
    End Sub

    <Fact>
    Public Sub PatientNumberConvertPadsToTheStoredForm()
        ' The number is trimmed, upper-cased and then left-padded, so "ab12" becomes "AB12" plus
        ' six leading zeros, and a number already ten characters long comes back unchanged.
        Assert.Equal("000000AB12", New PatientBLL().PatientNumberConvert("ab12"))
        Assert.Equal("0000000012", New PatientBLL().PatientNumberConvert("0000000012"))
    End Sub

    <Fact>
    Public Sub ConvertToDateTakesOnlyTheFormat()
        Dim dtDate As DateTime
        Assert.True(New GenFunction().ConvertToDate("25/01/1990", dtDate, "dd/MM/yyyy"))
        Assert.Equal(New DateTime(1990, 1, 25), dtDate)
        ' TryParseExact returns False both for text in another layout and for a day that does not
        ' exist, such as 31 February.
        Assert.False(New GenFunction().ConvertToDate("1990-01-25", dtDate, "dd/MM/yyyy"))
        Assert.False(New GenFunction().ConvertToDate("31/02/1990", dtDate, "dd/MM/yyyy"))
    End Sub

End Class
