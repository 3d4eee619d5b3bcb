''' <summary>
''' Builds a window holding a single StatusDisplay filled with sample cutting-job values, and runs
''' it as the program's entry point.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Public Sub New()
        Dim Display As New StatusDisplay With {.Dock = DockStyle.Fill}
        Display.SetMessage(New StatusDisplayData_Class With {
            .StatusValue = "Cutting....",
            .StartedLabel = "Started @", .StartedValue = "9:15:00 AM",
            .ElapsedLabel = "Elapsed", .ElapsedValue = "00:42:10",
            .ToGoLabel = "To go", .ToGoValue = "00:17:50",
            .CompletionLabel = "Completion", .CompletionValue = "10:15:00 AM", .PercentageValue = "70%",
            .PassLabel = "Pass", .PassValue = "7 of 10", .CurrentPassDOCValue = "0.050",
            .PerPassLabel = "Per Pass", .PerPassValue = "00:06:01",
            .MaxMinDOCLabel = "Max/Min DOC", .MaxMinDOCValue = "0.050 / 0.020"})
        ' The window size is read from the display after SetMessage. The display is already docked
        ' to Fill, so it keeps covering the client area if the window is resized.
        ClientSize = Display.Size
        Controls.Add(Display)
        Text = "StatusDisplay example"
    End Sub

    ''' <summary>
    ''' Windows Forms needs the UI thread to run in a single-threaded apartment.
    ''' </summary>
    <STAThread>
    Public Shared Sub Main()
        Application.Run(New ExampleForm)
    End Sub
End Class
