Imports System.Globalization
Imports Xunit

''' <summary>The nurse's jobs on the running page, each through full postbacks as a browser sends them.</summary>
Public Class PageJobTests

    Public Sub New()
        Reseed()
    End Sub

    <Fact>
    Public Sub OpeningThePageShowsOutletsAndBothSchedulesWithTheirButtons()
        Dim page As New PageSession()

        Assert.Contains("<option value=""OU04"">Wound Care Unit</option>", page.Html)
        Dim today As String = page.Row("rptr_TableScheduledToday", "Nebulization")
        Assert.Contains("ExtrFoodBtnEdit", today)
        Assert.Contains("ExtrFoodBtnCancel", today)
        Assert.Contains("imgDelete", today)
        Dim running As String = page.Row("rptr_History", "Wound Dressing")
        Assert.Contains("title='Continue'", running)
        Assert.Contains("imgDelete", running)
        Dim marked As String = page.Row("rptr_History", "Chest Physiotherapy")
        Assert.Contains("imgBtnMark", marked)
        Assert.DoesNotContain("imgDelete", marked)
        Dim footerTime As Date = Date.ParseExact(page("$txt_FooterTime"), "hh:mm tt", CultureInfo.InvariantCulture)
        Assert.InRange((Date.Now - footerTime).TotalMinutes, -1, 2)
    End Sub

End Class
