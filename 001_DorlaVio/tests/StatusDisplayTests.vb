''' <summary>
''' Checks that StatusDisplay.SetMessage copies each caption and value from a
''' StatusDisplayData_Class onto a named child label, and that ClearAll blanks every child. Each
''' test builds a fresh display and reads results only through the Text helper, which finds a child
''' by its control name.
''' </summary>
Public Class StatusDisplayTests
    Private Shared Function Text(Display As StatusDisplay, Name As String) As String
        ' The ControlCollection string indexer returns Nothing for an unknown name, so a misspelt
        ' or renamed control fails here with a null reference, not an assertion.
        Return Display.Controls(Name).Text
    End Function

    <Fact>
    Public Sub SetMessagePutsEveryCaptionAndValueOnItsLabel()
        Dim Display As New StatusDisplay
        Display.SetMessage(New StatusDisplayData_Class With {
            .StatusValue = "Cutting", .StartedLabel = "Started", .StartedValue = "9:00",
            .ElapsedLabel = "Elapsed", .ElapsedValue = "0:10", .ToGoLabel = "To go", .ToGoValue = "0:20",
            .CompletionLabel = "Done at", .CompletionValue = "9:30", .PercentageValue = "33%",
            .PassLabel = "Pass", .PassValue = "2 of 6", .CurrentPassDOCValue = "0.05",
            .PerPassLabel = "Per pass", .PerPassValue = "0:05", .MaxMinDOCLabel = "DOC", .MaxMinDOCValue = "0.05/0.02"})
        ' Maps control names to expected text. PassInfo joins PassValue and CurrentPassDOCValue
        ' with five spaces: "2 of 6" plus "     " plus "0.05".
        Dim Expected As New Dictionary(Of String, String) From {
            {"Status", "Cutting"}, {"Started_Label", "Started"}, {"StartTime", "9:00"},
            {"Elapsed_Label", "Elapsed"}, {"ElapsedTime", "0:10"}, {"ToGo_Label", "To go"}, {"ToGoTime", "0:20"},
            {"Completion_Label", "Done at"}, {"CompletionTime", "9:30"}, {"PercentageComplete", "33%"},
            {"PassInfo_Label", "Pass"}, {"PassInfo", "2 of 6     0.05"}, {"PerPass_Label", "Per pass"},
            {"PerPassTime", "0:05"}, {"MaxMinDOC_Label", "DOC"}, {"MaxMinDOCAmount", "0.05/0.02"}}
        For Each Pair In Expected
            Assert.Equal(Pair.Value, Text(Display, Pair.Key))
        Next
    End Sub

    <Fact>
    Public Sub SetMessageWithNewDataBlanksTheValues()
        Dim Display As New StatusDisplay
        ' A default data object blanks the values, but PassInfo still gets its five-space
        ' separator, which shows the separator is added whether or not the parts are empty.
        Display.SetMessage(New StatusDisplayData_Class)
        Assert.Equal("", Text(Display, "Status"))
        Assert.Equal("", Text(Display, "StartTime"))
        Assert.Equal("     ", Text(Display, "PassInfo"))
    End Sub

    <Fact>
    Public Sub ClearAllBlanksEveryLabel()
        Dim Display As New StatusDisplay
        Display.ClearAll()
        ' Sixteen is the number of names in the map of the first test, so the display has no other
        ' children.
        Assert.Equal(16, Display.Controls.Count)
        For Each Child As Control In Display.Controls
            Assert.Equal("", Child.Text)
        Next
    End Sub
End Class
