Imports System.Globalization
Imports System.Net
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Each test signs in through the shared Site fixture, which gives every request a fresh cookie
''' container, so each sign-in is a session of its own.
''' </summary>
Public Class PharmacyHomeTests
    Implements IClassFixture(Of Site)

    ''' <summary>
    ''' The sign-in query without PHCounter; tests append it so the counter can be set or left
    ''' empty.
    ''' </summary>
    Private Const User = "UserName=jdoe&UserRealName=JOHN%20DOE&Designation=WARD%20NURSE&PHCode=P1&HoCode=H1"
    Private ReadOnly site As Site

    Public Sub New(site As Site)
        Me.site = site
    End Sub

    <Fact>
    Public Sub SignedInUserGetsTheWholeFrameAndContent()
        Dim page = site.SignIn(User & "&PHCounter=C1")
        Assert.Contains("<img src=""../Img/ProductLogo.png""", page)
        Assert.Contains(">Hospital Name</h1>", page)
        Assert.Contains(">Address, City, State.  55501234</h2>", page)
        Assert.Contains("> Pharmacy billing</h1>", page)
        Assert.Contains("onclick=""changeOutlet();""", page)
        ' The upper-case real name from the query appears in title case, exactly twice on the
        ' page.
        Assert.Equal(2, Regex.Matches(page, "John Doe").Count)
        Assert.Contains(">Ward Nurse</span>", page)
        ' The server date uses the invariant culture pattern dd dddd, MMM yyyy, so this check
        ' assumes server and test run on the same day.
        Assert.Contains("class='ServerDate'>" & DateTime.Today.ToString("dd dddd, MMM yyyy", CultureInfo.InvariantCulture), page)
        Assert.Matches("class='ServerTime'>\d\d:\d\d [AP]M<", page)
        Assert.Contains("Menu area", page)
        Assert.Contains("id=""ctl00_ToolBar1"" data-autohide=""true"" data-showcaption=""true""", page)
        Assert.Contains("id=""ctl00_alert1"" data-module=""PB""", page)
        Assert.Matches("<p style =""margin-top :5px;"">\s*Pharmacy billing\s*</p>", page)
        Assert.Contains("<option value=""0"">--Select--</option>", page)
        ' Hidden inputs render with the master's ctl00_ prefix.
        For Each field In {"hdnIdleTime", "hdnUserWiseOutlet", "hdnType", "hdhocod", "hdoutlet", "hdcounter", "hdoutletname", "hdoutletwise"}
            Assert.Contains($"id=""ctl00_{field}"" type=""hidden""", page)
        Next
        ' The session's PHCounter, PHCode and HoCode values are echoed into script that fills the
        ' hidden fields.
        Assert.Contains("$('#DdlCounter').attr('data-counter', 'C1');", page)
        Assert.Contains("$('[id$=hdcounter]').val('C1');", page)
        Assert.Contains("$('[id$=hdoutlet]').val('P1');", page)
        Assert.Contains("$('[id$=hdhocod]').val('H1');", page)
        Assert.Equal(HttpStatusCode.OK, site.Open("Scripts/jquery-1.10.2.min.js").StatusCode)
        Assert.Matches("<title>Pharmacy billing</title>\s*</head>\s*<body id='FullPage'>", page)
        Assert.Matches("(?s)<body.*<p>Choose a billing screen from the menu.</p>.*<div id=""FooterDiv""", page)
    End Sub

    <Fact>
    Public Sub BlankRealNameShowsUserName()
        ' A real name of only spaces counts as blank, so the user name is shown instead, also in
        ' title case.
        Dim page = site.SignIn("UserName=JANE%20SMITH&UserRealName=%20%20&Designation=&PHCounter=C1&PHCode=P1&HoCode=H1")
        Assert.Equal(2, Regex.Matches(page, "Jane Smith").Count)
        Assert.DoesNotContain("JANE SMITH", page)
    End Sub

    <Fact>
    Public Sub CounterGatesNotificationsAndOutletChooser()
        ' Both patterns take the counter in {0}, and doubled braces are literal braces for
        ' String.Format; the scripts are emitted even for an empty counter, leaving the check to
        ' the browser.
        Dim notify = "if \('{0}' != """"\) \{{\s*ShowNotification\('\.\./Pharmacy/PharmacyAjaxRequest\.aspx\?ReqType=PH_Notification'\);"
        Dim chooser = "if \('{0}'\.length == 0 \|\| 'P1'\.length == 0\) \{{\s*changeOutlet\(\);"
        Dim withCounter = site.SignIn(User & "&PHCounter=C1")
        Assert.Equal(2, Regex.Matches(withCounter, String.Format(notify, "C1")).Count)
        Assert.Matches(String.Format(chooser, "C1"), withCounter)
        Assert.Matches("function ShowNotification\(url\) \{\s*\$\.get\(url,", withCounter)
        Assert.Matches("function changeOutlet\(\) \{\s*\$\('#divChangeOutlet'\)\.show\(\);", withCounter)
        Assert.Contains("<div id=""divChangeOutlet"" style=""display: none;"">", withCounter)
        ' An empty PHCounter still yields both notification guards and the outlet chooser call,
        ' each testing an empty string.
        Dim without = site.SignIn(User & "&PHCounter=")
        Assert.Equal(2, Regex.Matches(without, String.Format(notify, "")).Count)
        Assert.Matches(String.Format(chooser, ""), without)
    End Sub

    <Fact>
    Public Sub UnsignedRequestFails()
        ' Opening the page without signing in leaves its session empty, and the page answers 500.
        Assert.Equal(HttpStatusCode.InternalServerError, site.Open("Pharmacy/Default.aspx").StatusCode)
    End Sub

End Class
