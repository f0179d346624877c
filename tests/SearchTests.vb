''' <summary>
''' Checks opening the screen and searching for a patient, and each test starts from a reloaded
''' database and session. A found patient fills the patient, admission and package fields and lists
''' the saved packages. Each refused search shows exactly one message.
''' </summary>
Public Class SearchTests
    <Fact>
    Public Sub ScreenOpensWithTheHospitalsDecimalPlaces()
        Dim screen As New Screen()
        Assert.Contains("Patient Wise Package Selection", screen.Html)
        ' hidDecimal carries the hospital's decimal places. That is 3 here, which matches amounts
        ' shown as 12000.500.
        Assert.Equal("3", screen.Field("hidDecimal"))
    End Sub

    <Fact>
    Public Sub FoundPatientShowsDetailsAdmissionPackageAndSavedPackages()
        ' Lower case and surrounding spaces are accepted, and the field comes back as the stored
        ' PT0001.
        Dim screen = New Screen().Search(" pt0001 ")
        Assert.Empty(screen.Messages())
        Dim expected As New Dictionary(Of String, String) From {
            {"txtPatientID", "PT0001"}, {"txtName", "Ravi Kumar"}, {"txtSalutation", "Mr."}, {"txtAddress1", "12 Lake Road"},
            {"txtAddress2", "Ward 4"}, {"txtAddress3", "Kochi"}, {"txtAddress4", "Kerala"}, {"txtAge", "45 Y"}, {"txtBed", "B-101"},
            {"txtRoomCategory", "General Ward"}, {"txtDocAdmitted", "Dr. Thomas"}, {"txtIpno", "IP26000001"}, {"txtAdmissionDate", "01/10/2026"},
            {"txtPackName", "Appendectomy Package"}, {"hidPkcode", "PK01"}, {"txtAmount", "15000"},
            {"txtStdate", "01/10/2026"}, {"txtEndDate", "20/10/2026"}, {"txtDuration", "20"}}
        For Each pair In expected
            ' The field name is prefixed on both sides so that a failing assertion names the
            ' field.
            Assert.Equal(pair.Key & "=" & pair.Value, pair.Key & "=" & screen.Field(pair.Key))
        Next
        Assert.Equal({"1|Normal Delivery Package|12000.500|01/10/2026|5|05/10/2026",
                      "2|Cataract Surgery Package|8000.000|06/10/2026|5|10/10/2026"}, screen.Rows())
    End Sub

    <Theory>
    <InlineData("", "Please enter Patient ID", "Ravi Kumar")>
    <InlineData("ZZ999", "No such patient is available", "")>
    <InlineData("PT0002", "File held by MRD: contact records department", "")>
    <InlineData("PT0003", "Patient not discharged", "")>
    <InlineData("PT0004", "Patient already billed", "")>
    <InlineData("PT0005", "Patient is not marked for Package", "")>
    Public Sub SearchRefusals(ByVal patientId As String, ByVal message As String, ByVal nameAfter As String)
        ' Searching PT0001 first shows what a refusal does to the screen. An empty ID keeps the
        ' previous patient's name, while every other refusal clears it.
        Dim screen = New Screen().Search("PT0001").Search(patientId)
        Assert.Equal({message}, screen.Messages())
        Assert.Equal(nameAfter, screen.Field("txtName"))
    End Sub
End Class
