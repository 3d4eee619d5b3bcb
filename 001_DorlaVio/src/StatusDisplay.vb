''' <summary>
''' Fills a status form with label and value text taken from a StatusDisplayData_Class object, one
''' pair per progress figure. SetMessage overwrites the shown fields on each call, and ClearAll
''' blanks them.
''' </summary>
Public Class StatusDisplay
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub SetMessage(ByVal NewMessageData As StatusDisplayData_Class)
        With NewMessageData
            Status.Text = .StatusValue

            Started_Label.Text = .StartedLabel
            StartTime.Text = .StartedValue

            Elapsed_Label.Text = .ElapsedLabel
            ElapsedTime.Text = .ElapsedValue

            ToGo_Label.Text = .ToGoLabel
            ToGoTime.Text = .ToGoValue

            Completion_Label.Text = .CompletionLabel
            CompletionTime.Text = .CompletionValue
            PercentageComplete.Text = .PercentageValue

            PassInfo_Label.Text = .PassLabel
            ' The pass value and the current-pass DOC value share one control, separated by five
            ' spaces.
            PassInfo.Text = .PassValue & "     " & .CurrentPassDOCValue

            PerPass_Label.Text = .PerPassLabel
            PerPassTime.Text = .PerPassValue

            MaxMinDOC_Label.Text = .MaxMinDOCLabel
            MaxMinDOCAmount.Text = .MaxMinDOCValue

        End With

    End Sub

    Public Sub ClearAll()
        ' Only the form's direct child controls are visited. This also blanks the caption labels,
        ' so a later SetMessage call must restore them.
        For Each StatusControl As Control In Controls

            StatusControl.Text = ""
        Next
    End Sub

End Class
