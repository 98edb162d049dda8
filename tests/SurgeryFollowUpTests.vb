''' <summary>
''' Checks the page end to end against the seeded database: the order and encoding of the surgery
''' list, the follow-up table of a chosen surgery, the category lookups, and saving, editing and
''' refusing follow-ups. The tests share one database and some write to it, but each write touches
''' follow-ups of a surgery that no other test reads.
''' </summary>
Public Class SurgeryFollowUpTests
    <Fact>
    Public Sub ListsThePatientsSurgeriesNewestFirst()
        Dim page = GetPage("PT1001")
        ' The older 14/03/2026 surgery must appear after the newer one, and the next check ensures
        ' the newer one was found, since IndexOf answers -1 when text is missing.
        Dim biopsy = page.IndexOf("<td>02/09/2026</td>")
        Assert.InRange(page.IndexOf("<td>14/03/2026</td>"), biopsy + 1, page.Length)
        Assert.InRange(biopsy, 0, page.Length)
        Assert.Contains("Renal Transplant", page)
        Assert.DoesNotContain("Partial Hepatectomy", page)
        Dim stored = GetPage("PT1002")
        ' Stored text with &, quotes and < must appear encoded exactly once, in both the title and
        ' the cell.
        Assert.Contains("title=""Partial Hepatectomy (segments 5 &amp; 6)"">Partial Hepatectomy (segments 5 &amp; 6)", stored)
        Assert.Contains("title=""Neoplasm of liver, &quot;HCC&quot; &lt;5 cm"">Neoplasm of liver, &quot;HCC&quot; &lt;5 cm</td>", stored)
        ' An unknown patient still gets the table but no repeater rows.
        Dim none = GetPage("PT9999")
        Assert.Contains("<tbody>", none)
        Assert.DoesNotContain("name=""rptSurgeryListView$", none)
    End Sub

    <Fact>
    Public Sub SelectingASurgeryShowsItsOwnFollowUps()
        Dim delta = ShowFollowups("PT1001", "1", "Renal Transplant", "14/03/2026")
        Assert.Matches("id=""spnSurName""[^>]*>Renal Transplant</span>", delta)
        Assert.Matches("id=""spnSurDate""[^>]*>14/03/2026</span>", delta)
        ' Row number, dd/MM/yyyy date, category and the joined "description: value" pairs of
        ' surgery 1.
        Assert.Contains("<td>1</td><td>01/04/2026</td><td>Kidney Function</td><td>Serum Creatinine: 1.4, Blood Urea: 38</td>", delta)
        Assert.DoesNotContain("Total Bilirubin", delta)
    End Sub

    <Fact>
    Public Sub OrganCategoryLookupAnswersTheCategoriesStartingWithThePrefixAndTheirParameters()
        Dim categories As Object() = CallPage("GetOrganCategory", New With {.prefix = "Kid"})
        ' "Kid" matches only KID, while "Function" matches nothing because the prefix must start
        ' the description.
        Assert.Equal({"KID"}, categories.Select(Function(category) CStr(category("OC_CODE"))).ToArray())
        Assert.Empty(CallPage("GetOrganCategory", New With {.prefix = "Function"}))
        Dim parameters As Object() = CallPage("GetOrganControls", New With {.ocCode = "KID"})
        Assert.Equal({"CREAT", "UREA"}, parameters.Select(Function(parameter) CStr(parameter("OP_CODE"))).ToArray())
    End Sub

    <Fact>
    Public Sub SavedFollowUpIsListedWithItsValuesRounded()
        Assert.Contains("No follow-up is recorded", ShowFollowups("PT1002", "3", "Partial Hepatectomy", "21/06/2026"))
        ' "1.236" is expected back as 1.24, so this relies on DecimalPlaces being 2.
        Dim tfUnId = SaveFollowUp("PT1002", "3", "New", "", "LIV", New With {.BILI = "1.236", .ALT = "40"})("TfUnId")
        Dim delta = ShowFollowups("PT1002", "3", "Partial Hepatectomy", "21/06/2026")
        Assert.Contains($"<tr data-tfunid=""{tfUnId}"" data-fupdate=""{Date.Today.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)}""><td>1</td>", delta)
        Assert.Contains("<td>Liver Function</td><td>ALT: 40, Total Bilirubin: 1.24</td>", delta)
    End Sub

    <Fact>
    Public Sub EditReplacesTheCategoryAndValuesAndKeepsTheDate()
        Dim followUp = CallPage("GetFollowUp", New With {.tfUnId = "2"})
        Assert.Equal("LIV", followUp("OC_CODE"))
        Assert.Equal(2, followUp("Values").Length)
        ' The blank UREA is dropped, so only creatinine remains, and the seeded date 05/10/2026
        ' survives.
        SaveFollowUp("PT1001", "2", "Edit", "2", "KID", New With {.CREAT = "1.5", .UREA = ""})
        Dim delta = ShowFollowups("PT1001", "2", "Liver Biopsy", "02/09/2026")
        Assert.Single(Regex.Matches(delta, "data-tfunid="))
        Assert.Contains("<tr data-tfunid=""2"" data-fupdate=""05/10/2026""><td>1</td><td>05/10/2026</td><td>Kidney Function</td><td>Serum Creatinine: 1.5</td>", delta)
    End Sub

    <Fact>
    Public Sub IncompleteFollowUpIsRefusedAndNothingIsWritten()
        Assert.Equal("Select a surgery first.", SaveFollowUp("PT1001", "", "New", "", "KID", New With {.CREAT = "1"})("Message"))
        Assert.Equal("Choose an organ category.", SaveFollowUp("PT1001", "1", "New", "", "", New With {.CREAT = "1"})("Message"))
        Assert.Equal("'1,5x' is not a number.", SaveFollowUp("PT1001", "1", "New", "", "KID", New With {.CREAT = "1", .UREA = "1,5x"})("Message"))
        ' Surgery 1 still has only its one seeded follow-up after the three refusals.
        Assert.Single(Regex.Matches(ShowFollowups("PT1001", "1", "Renal Transplant", "14/03/2026"), "data-tfunid="))
    End Sub
End Class
