''' <summary>
''' Holds the text of a status display as strings, pairing a label with a value for the start,
''' elapsed, to-go, completion, pass, per-pass and max/min DOC entries, with status, percentage and
''' current-pass DOC kept as values that have no label.
''' </summary>
Public Class StatusDisplayData_Class
    Public Property StatusValue As String
    Public Property StartedLabel As String
    Public Property StartedValue As String
    Public Property ElapsedLabel As String
    Public Property ElapsedValue As String
    Public Property ToGoLabel As String
    Public Property ToGoValue As String
    Public Property CompletionLabel As String
    Public Property CompletionValue As String
    Public Property PassLabel As String
    Public Property PassValue As String
    Public Property PerPassLabel As String
    Public Property PerPassValue As String
    Public Property MaxMinDOCLabel As String
    Public Property MaxMinDOCValue As String
    Public Property PercentageValue As String
    Public Property CurrentPassDOCValue As String

    ''' <summary>
    ''' Every property starts as an empty string instead of the String default of Nothing, so a
    ''' field that is read before it is assigned gives empty text.
    ''' </summary>
    Public Sub New()
        StatusValue = ""
        StartedLabel = ""
        StartedValue = ""
        ElapsedLabel = ""
        ElapsedValue = ""
        ToGoLabel = ""
        ToGoValue = ""
        CompletionLabel = ""
        CompletionValue = ""
        PassLabel = ""
        PassValue = ""
        PerPassLabel = ""
        PerPassValue = ""
        MaxMinDOCLabel = ""
        MaxMinDOCValue = ""
        PercentageValue = ""
        CurrentPassDOCValue = ""
    End Sub

End Class
