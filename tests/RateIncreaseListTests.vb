Imports System.IO
Imports System.Net
Imports Xunit

''' <summary>
''' The rate-increase list over HTTP, with the rows of tests/seed.sql: each test signs in with its
''' own hospital code.
''' </summary>
Public Class RateIncreaseListTests
    Private Const CashNote As String = "Based on probable amount in hospital by doctor"

    <Fact>
    Public Sub ASessionWithoutHospitalIsSentToSignIn()
        Dim b As Browser = New Browser().Open(Browser.ListUrl)
        Assert.Equal(HttpStatusCode.Found, b.Response.StatusCode)
        Assert.StartsWith("/Login.aspx?ReturnUrl=", b.Response.Headers.Location.OriginalString)
    End Sub

    ' Not listed: an estimate equal to the running amount, charges after today, a discharged
    ' admission, an earlier assessment, a non-cash patient and another hospital's patient.
    <Fact>
    Public Sub CashListShowsCashPatientsAboveTheirEstimate()
        Dim b As New Browser("CA")
        Assert.Equal("CA1 CA6", b.Column("lbl_IpNo"))
        Assert.Equal("1 2", b.Column("lblSl"))
        Assert.Equal("1000.00 200.00", b.Column("lbl_AssEsti"))
        Assert.Equal("1500 300", b.Column("lbl_AprxAmt"))
        Assert.Contains(CashNote, b.Html)
    End Sub

    ' Not listed: no approval, an approval equal to the running amount, charges after today and a
    ' cash patient.
    <Fact>
    Public Sub CreditListShowsPatientsAboveTheirApproval()
        Dim b As Browser = New Browser("CR").PostBack("__EVENTTARGET", "rdoCrInsu", "CaCr", "rdoCrInsu")
        Assert.Equal("CR1", b.Column("lbl_IpNo"))
        Assert.Equal("100", b.Column("lbl_ApprAMt"))
        Assert.Contains(">Approved Amt<", b.Html)
        Assert.DoesNotContain(">Ass.Estimated Amt<", b.Html)
        Assert.Contains("by corporate or insurance approval Amount", b.Html)
    End Sub

    <Fact>
    Public Sub CashRadioBringsTheCashListBack()
        Dim b As Browser = New Browser("BK").PostBack("__EVENTTARGET", "rdoCrInsu", "CaCr", "rdoCrInsu")
        Assert.Equal("BK2", b.Column("lbl_IpNo"))
        b.PostBack("__EVENTTARGET", "rdoCash", "CaCr", "rdoCash")
        Assert.Equal("BK1", b.Column("lbl_IpNo"))
        Assert.Contains(">Ass.Estimated Amt<", b.Html)
        Assert.Contains(CashNote, b.Html)
    End Sub

    <Fact>
    Public Sub LongListPagesFifteenRowsAtATime()
        Dim b As New Browser("PG")
        Assert.Equal(15, b.Column("lblSl").Split(" "c).Length)
        b.PostBack("__EVENTTARGET", "grdRateIncGrid", "__EVENTARGUMENT", "Page$2", "CaCr", "rdoCash")
        Assert.Equal("16 17", b.Column("lblSl"))
        Assert.Equal("PG16 PG17", b.Column("lbl_IpNo"))
    End Sub

    <Fact>
    Public Sub NewAssessmentOpensTheRowsAssessment()
        Dim b As New Browser("NA")
        b.PostBack("grdRateIncGrid$ctl02$btnNewAssessment.x", "5", "grdRateIncGrid$ctl02$btnNewAssessment.y", "5", "CaCr", "rdoCash")
        Assert.Equal(HttpStatusCode.Found, b.Response.StatusCode)
        Assert.EndsWith("Assessment.aspx?PAssNo=ANA1&Mode=E&NewAss=L", b.Response.Headers.Location.OriginalString)
    End Sub

    ' NO has no in-patient; EM has one that is not listed.
    <Fact>
    Public Sub EmptyListsTellSoAndTheSaveMessageShows()
        Dim b As Browser = New Browser("NO").Open(Browser.ListUrl & "?FrmPage=ASS")
        Assert.Contains("ShowError('Info','Data Saved ');", b.Html)
        Assert.Contains("$('#infodiv').show();", b.Html)
        b = New Browser("EM")
        Assert.Contains("$('#infodiv').show();", b.Html)
        Assert.DoesNotContain("Data Saved", b.Html)
    End Sub

    <Fact>
    Public Sub AFailureShowsAnErrorAndIsLogged()
        Dim b As Browser = New Browser("ER").Open(Browser.ListUrl & "?try=ER")
        Assert.Contains("ShowError('Error','Something Wrong Happens ');", b.Html)
        Dim Log As String = File.ReadAllText(Path.Combine(Environment.GetEnvironmentVariable("SITE_DIR"), "App_Data", "AppLog.txt"))
        Assert.Matches("LoadRateIncreaseList .*\?try=ER\tSystem\.InvalidCastException", Log)
    End Sub
End Class
