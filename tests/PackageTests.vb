''' <summary>
''' Exercises the package list of the Package Selection screen through Screen, and each test starts
''' from a reloaded database and a new session. Most tests first search PT0001, whose admission
''' already has two saved packages. They then post the add, edit, remove, clear and save buttons and
''' compare the messages shown, the grid rows and the package fields. Rows are compared as rendered:
''' serial, description, amount with three decimals, start date, duration and end date, joined by
''' "|". GetEndDate is called directly as a JSON page method.
''' </summary>
Public Class PackageTests
    ''' <summary>
    ''' PackageFieldValues returns values in this order, so expected arrays list name, code, amount,
    ''' start date, duration and end date.
    ''' </summary>
    Private Shared ReadOnly PackageFields As String() = {"txtPackName", "hidPkcode", "txtAmount", "txtStdate", "txtDuration", "txtEndDate"}

    Private Shared Function PackageFieldValues(ByVal screen As Screen) As String()
        Return PackageFields.Select(Function(name) screen.Field(name)).ToArray()
    End Function

    <Theory>
    <InlineData("11/10/2026", "5", "15/10/2026")>
    <InlineData("2026-10-11", "5", "N")>
    Public Sub GetEndDateGivesStartPlusDurationLessOneDay(ByVal startDate As String, ByVal duration As String, ByVal endDate As String)
        ' The end date is the start plus the duration less one day: 11/10/2026 plus 5 days is
        ' 16/10/2026, less one is 15/10/2026. A start not written as dd/MM/yyyy, such as
        ' 2026-10-11, gives "N".
        Dim reply = Screen.PostJson(Screen.PageUrl & "/GetEndDate", "{""paramData"":{""StDate"":""" & startDate & """,""Duration"":""" & duration & """}}")
        Assert.Equal("{""d"":{""Enddate"":""" & endDate & """}}", reply)
    End Sub

    <Fact>
    Public Sub AddPackageListsTheRowAndClearsTheFields()
        ' The search leaves PT0001's admission package in the fields, so only the start date and
        ' duration are set. The new row gets serial 3 after the two saved ones.
        Dim screen = New Screen().Search("PT0001").Post("btAddPack", "txtStdate", "11/10/2026", "txtDuration", "5")
        Assert.Empty(screen.Messages())
        Assert.Equal("3|Appendectomy Package|15000.000|11/10/2026|5|15/10/2026", screen.Rows()(2))
        Assert.Equal({"", "", "", "", "", ""}, PackageFieldValues(screen))
    End Sub

    <Theory>
    <InlineData("txtPackName", "", "Enter package details.")>
    <InlineData("txtStdate", "", "Enter package start date.")>
    <InlineData("txtDuration", "", "Enter package duration.")>
    <InlineData("txtStdate", "30/09/2026", "Package start date cannot be less than admission date.")>
    <InlineData("txtDuration", "100", "Package end date cannot be greater than current date.")>
    <InlineData("txtStdate", "18/10/2026", "Package end date cannot be greater than discharge date.")>
    <InlineData("txtStdate", "04/10/2026", "Another package exist for same period.")>
    Public Sub AddPackageRefusals(ByVal field As String, ByVal value As String, ByVal message As String)
        ' Each case starts from the valid add above and breaks one field, and the list must keep
        ' its two rows. For example, 04/10/2026 for 5 days runs to 08/10/2026, which overlaps both
        ' 01/10–05/10 and 06/10–10/10.
        Dim screen = New Screen().Search("PT0001").Post("btAddPack", "txtStdate", "11/10/2026", "txtDuration", "5", field, value)
        Assert.Equal({message}, screen.Messages())
        Assert.Equal(2, screen.Rows().Count)
    End Sub

    <Fact>
    Public Sub AddingAListedPackageAgainIsRefusedAsDuplicated()
        ' PK03 from 11/10 to 15/10 does not overlap the listed PK03 period, 06/10–10/10, so the
        ' refusal must come from the repeated code.
        Dim screen = New Screen().Search("PT0001").Post("btAddPack", "hidPkcode", "PK03", "txtPackName", "Cataract Surgery Package", "txtStdate", "11/10/2026", "txtDuration", "5")
        Assert.Equal({"Package duplicated... "}, screen.Messages())
        Assert.Equal(2, screen.Rows().Count)
    End Sub

    <Fact>
    Public Sub ASearchListsOnlyThatPatientsPackages()
        ' The second search must replace the list and the package fields with PT0006's, and PT0006
        ' has no saved packages.
        Dim screen = New Screen().Search("PT0001").Search("PT0006")
        Assert.Empty(screen.Rows())
        Assert.Equal("Knee Replacement Package", screen.Field("txtPackName"))
    End Sub

    <Fact>
    Public Sub AnUnfinishedEditEndsWhenItsRowLeavesTheFieldsOrTheList()
        ' An edit in progress must end on Clear all, on a new search, and when its row is removed.
        ' Otherwise a later add would replace a stale row.
        Dim screen = New Screen().Search("PT0001").ClickRow(2, "imgbEditRow").Post("", "btClear", "Clear [Alt+C]")
        Assert.Equal("", screen.Field("hidEdit"))
        screen.Search("PT0001").ClickRow(2, "imgbEditRow").Search("PT0006").Post("btAddPack")
        Assert.Equal({"1|Knee Replacement Package|150000.000|01/11/2026|10|10/11/2026"}, screen.Rows())
        ' After row 2 is removed, the add lists the values still in the fields as a new row 2,
        ' instead of replacing the removed row.
        screen.Search("PT0001").ClickRow(2, "imgbEditRow").ClickRow(2, "imgbDeleteRow").Post("btAddPack")
        Assert.Equal({"1|Normal Delivery Package|12000.500|01/10/2026|5|05/10/2026",
                      "2|Cataract Surgery Package|8000.000|06/10/2026|5|10/10/2026"}, screen.Rows())
    End Sub

    <Fact>
    Public Sub EditThenAddReplacesTheRow()
        Dim screen = New Screen().Search("PT0001").ClickRow(2, "imgbEditRow")
        ' Editing copies the row back into the fields, including its code, and sets hidEdit to
        ' "Y".
        Assert.Equal({"Cataract Surgery Package", "PK03", "8000.000", "06/10/2026", "5", "10/10/2026"}, PackageFieldValues(screen))
        Assert.Equal("Y", screen.Field("hidEdit"))
        screen.Post("btAddPack", "txtStdate", "11/10/2026", "txtDuration", "3")
        Assert.Empty(screen.Messages())
        ' The add replaces row 2 in place and keeps its serial. The new end date is 11/10 + 3 − 1
        ' = 13/10/2026.
        Assert.Equal({"1|Normal Delivery Package|12000.500|01/10/2026|5|05/10/2026",
                      "2|Cataract Surgery Package|8000.000|11/10/2026|3|13/10/2026"}, screen.Rows())
        Assert.Equal("", screen.Field("hidEdit"))
    End Sub

    <Fact>
    Public Sub EditedRowMustNotOverlapAnother()
        ' Moving the edited row to start 04/10/2026 would overlap row 1, which runs 01/10–05/10.
        ' The refused row must keep its old dates.
        Dim screen = New Screen().Search("PT0001").ClickRow(2, "imgbEditRow").Post("btAddPack", "txtStdate", "04/10/2026")
        Assert.Equal({"Another package exist for same period."}, screen.Messages())
        Assert.Contains("2|Cataract Surgery Package|8000.000|06/10/2026|5|10/10/2026", screen.Rows())
    End Sub

    <Fact>
    Public Sub RemoveTakesTheRowOutUnlessBilledItemsAreMappedToIt()
        ' Row 1 is refused because billed items are mapped to its package. Row 2 has none, so it
        ' is removed.
        Dim screen = New Screen().Search("PT0001").ClickRow(1, "imgbDeleteRow")
        Assert.Equal({"Cannot remove,Already items are mapped with this package ... "}, screen.Messages())
        Assert.Equal(2, screen.Rows().Count)
        screen.ClickRow(2, "imgbDeleteRow")
        Assert.Empty(screen.Messages())
        Assert.Equal({"1|Normal Delivery Package|12000.500|01/10/2026|5|05/10/2026"}, screen.Rows())
    End Sub

    <Fact>
    Public Sub ClearEmptiesThePackageFieldsOnly()
        ' btClearPack empties only the six package fields; the patient details and the list stay.
        Dim screen = New Screen().Search("PT0001").Post("btClearPack")
        Assert.Equal({"", "", "", "", "", ""}, PackageFieldValues(screen))
        Assert.Equal("Ravi Kumar", screen.Field("txtName"))
        Assert.Equal(2, screen.Rows().Count)
    End Sub

    <Fact>
    Public Sub ClearAllEmptiesTheScreen()
        Dim screen = New Screen().Search("PT0001").Post("", "btClear", "Clear [Alt+C]")
        For Each name In {"txtPatientID", "txtName", "txtAddress1", "txtIpno", "hidIpno", "txtAdmissionDate", "txtPackName", "hidPkcode"}
            ' The field name is prefixed on both sides so that a failing assertion shows which
            ' field kept a value.
            Assert.Equal(name & "=", name & "=" & screen.Field(name))
        Next
        Assert.Empty(screen.Rows())
        ' After Clear all, a new search and add must start from an empty list, with nothing left
        ' from PT0001.
        screen.Search("PT0006").Post("btAddPack")
        Assert.Empty(screen.Messages())
        Assert.Equal({"1|Knee Replacement Package|150000.000|01/11/2026|10|10/11/2026"}, screen.Rows())
    End Sub

    <Fact>
    Public Sub SaveWithNothingListedAsksForAPackage()
        ' A fresh screen with no search has an empty list, so saving is refused.
        Assert.Equal({"Select any package"}, New Screen().Post("btSave").Messages())
    End Sub

    <Fact>
    Public Sub SaveStoresTheListAndReadsItBack()
        ' Row 2 is removed and Appendectomy is added, so after the save the list is renumbered and
        ' Appendectomy becomes serial 2.
        Dim screen = New Screen().Search("PT0001").ClickRow(2, "imgbDeleteRow").Post("btAddPack", "txtStdate", "11/10/2026", "txtDuration", "5").Post("btSave")
        Dim saved = {"1|Normal Delivery Package|12000.500|01/10/2026|5|05/10/2026", "2|Appendectomy Package|15000.000|11/10/2026|5|15/10/2026"}
        Assert.Equal({"Data saved successfully."}, screen.Messages())
        Assert.Equal(saved, screen.Rows())
        ' A new search must read the saved rows back unchanged. hidPkcode is then expected empty,
        ' now that the admission's package PK01 is among the saved rows.
        screen.Search("PT0001")
        Assert.Equal(saved, screen.Rows())
        Assert.Equal("", screen.Field("hidPkcode"))
    End Sub
End Class
