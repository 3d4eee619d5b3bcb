<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StatusDisplay
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Status = New System.Windows.Forms.Label()
        Me.Started_Label = New System.Windows.Forms.Label()
        Me.StartTime = New System.Windows.Forms.Label()
        Me.ElapsedTime = New System.Windows.Forms.Label()
        Me.Elapsed_Label = New System.Windows.Forms.Label()
        Me.ToGoTime = New System.Windows.Forms.Label()
        Me.ToGo_Label = New System.Windows.Forms.Label()
        Me.CompletionTime = New System.Windows.Forms.Label()
        Me.Completion_Label = New System.Windows.Forms.Label()
        Me.PassInfo_Label = New System.Windows.Forms.Label()
        Me.PassInfo = New System.Windows.Forms.Label()
        Me.PerPass_Label = New System.Windows.Forms.Label()
        Me.PerPassTime = New System.Windows.Forms.Label()
        Me.MaxMinDOCAmount = New System.Windows.Forms.Label()
        Me.MaxMinDOC_Label = New System.Windows.Forms.Label()
        Me.PercentageComplete = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Status
        '
        Me.Status.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Status.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Status.ForeColor = System.Drawing.Color.Blue
        Me.Status.Location = New System.Drawing.Point(3, 0)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(272, 21)
        Me.Status.TabIndex = 44
        Me.Status.Text = "Cutting...."
        Me.Status.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Started_Label
        '
        Me.Started_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Started_Label.ForeColor = System.Drawing.Color.Blue
        Me.Started_Label.Location = New System.Drawing.Point(5, 40)
        Me.Started_Label.Name = "Started_Label"
        Me.Started_Label.Size = New System.Drawing.Size(84, 19)
        Me.Started_Label.TabIndex = 45
        Me.Started_Label.Text = "Started @"
        '
        'StartTime
        '
        Me.StartTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StartTime.ForeColor = System.Drawing.Color.Blue
        Me.StartTime.Location = New System.Drawing.Point(104, 40)
        Me.StartTime.Name = "StartTime"
        Me.StartTime.Size = New System.Drawing.Size(94, 19)
        Me.StartTime.TabIndex = 46
        Me.StartTime.Text = "12:00:00 PM"
        Me.StartTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ElapsedTime
        '
        Me.ElapsedTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElapsedTime.ForeColor = System.Drawing.Color.Blue
        Me.ElapsedTime.Location = New System.Drawing.Point(98, 59)
        Me.ElapsedTime.Name = "ElapsedTime"
        Me.ElapsedTime.Size = New System.Drawing.Size(94, 19)
        Me.ElapsedTime.TabIndex = 48
        Me.ElapsedTime.Text = "0.00:00:00"
        Me.ElapsedTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Elapsed_Label
        '
        Me.Elapsed_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Elapsed_Label.ForeColor = System.Drawing.Color.Blue
        Me.Elapsed_Label.Location = New System.Drawing.Point(5, 59)
        Me.Elapsed_Label.Name = "Elapsed_Label"
        Me.Elapsed_Label.Size = New System.Drawing.Size(84, 19)
        Me.Elapsed_Label.TabIndex = 47
        Me.Elapsed_Label.Text = "Elapsed"
        '
        'ToGoTime
        '
        Me.ToGoTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToGoTime.ForeColor = System.Drawing.Color.Blue
        Me.ToGoTime.Location = New System.Drawing.Point(98, 78)
        Me.ToGoTime.Name = "ToGoTime"
        Me.ToGoTime.Size = New System.Drawing.Size(94, 19)
        Me.ToGoTime.TabIndex = 50
        Me.ToGoTime.Text = "0.00:00:00"
        Me.ToGoTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ToGo_Label
        '
        Me.ToGo_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToGo_Label.ForeColor = System.Drawing.Color.Blue
        Me.ToGo_Label.Location = New System.Drawing.Point(5, 78)
        Me.ToGo_Label.Name = "ToGo_Label"
        Me.ToGo_Label.Size = New System.Drawing.Size(84, 19)
        Me.ToGo_Label.TabIndex = 49
        Me.ToGo_Label.Text = "To go"
        '
        'CompletionTime
        '
        Me.CompletionTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompletionTime.ForeColor = System.Drawing.Color.Blue
        Me.CompletionTime.Location = New System.Drawing.Point(104, 97)
        Me.CompletionTime.Name = "CompletionTime"
        Me.CompletionTime.Size = New System.Drawing.Size(95, 19)
        Me.CompletionTime.TabIndex = 52
        Me.CompletionTime.Text = "12:00:00 PM"
        Me.CompletionTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Completion_Label
        '
        Me.Completion_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Completion_Label.ForeColor = System.Drawing.Color.Blue
        Me.Completion_Label.Location = New System.Drawing.Point(6, 97)
        Me.Completion_Label.Name = "Completion_Label"
        Me.Completion_Label.Size = New System.Drawing.Size(103, 19)
        Me.Completion_Label.TabIndex = 51
        Me.Completion_Label.Text = "Completion @"
        '
        'PassInfo_Label
        '
        Me.PassInfo_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassInfo_Label.ForeColor = System.Drawing.Color.Blue
        Me.PassInfo_Label.Location = New System.Drawing.Point(5, 134)
        Me.PassInfo_Label.Name = "PassInfo_Label"
        Me.PassInfo_Label.Size = New System.Drawing.Size(51, 19)
        Me.PassInfo_Label.TabIndex = 53
        Me.PassInfo_Label.Text = "Pass"
        '
        'PassInfo
        '
        Me.PassInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PassInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PassInfo.ForeColor = System.Drawing.Color.Blue
        Me.PassInfo.Location = New System.Drawing.Point(74, 134)
        Me.PassInfo.Name = "PassInfo"
        Me.PassInfo.Size = New System.Drawing.Size(203, 19)
        Me.PassInfo.TabIndex = 54
        Me.PassInfo.Text = "#100 of 198/200,  0005 DOC"
        Me.PassInfo.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'PerPass_Label
        '
        Me.PerPass_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PerPass_Label.ForeColor = System.Drawing.Color.Blue
        Me.PerPass_Label.Location = New System.Drawing.Point(5, 153)
        Me.PerPass_Label.Name = "PerPass_Label"
        Me.PerPass_Label.Size = New System.Drawing.Size(78, 19)
        Me.PerPass_Label.TabIndex = 55
        Me.PerPass_Label.Text = "Per Pass"
        '
        'PerPassTime
        '
        Me.PerPassTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PerPassTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PerPassTime.ForeColor = System.Drawing.Color.Blue
        Me.PerPassTime.Location = New System.Drawing.Point(115, 153)
        Me.PerPassTime.Name = "PerPassTime"
        Me.PerPassTime.Size = New System.Drawing.Size(144, 19)
        Me.PerPassTime.TabIndex = 56
        Me.PerPassTime.Text = "0.00:00:00"
        Me.PerPassTime.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'MaxMinDOCAmount
        '
        Me.MaxMinDOCAmount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaxMinDOCAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxMinDOCAmount.ForeColor = System.Drawing.Color.Blue
        Me.MaxMinDOCAmount.Location = New System.Drawing.Point(113, 172)
        Me.MaxMinDOCAmount.Name = "MaxMinDOCAmount"
        Me.MaxMinDOCAmount.Size = New System.Drawing.Size(164, 19)
        Me.MaxMinDOCAmount.TabIndex = 58
        Me.MaxMinDOCAmount.Text = ".005 / .002"
        Me.MaxMinDOCAmount.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'MaxMinDOC_Label
        '
        Me.MaxMinDOC_Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaxMinDOC_Label.ForeColor = System.Drawing.Color.Blue
        Me.MaxMinDOC_Label.Location = New System.Drawing.Point(5, 172)
        Me.MaxMinDOC_Label.Name = "MaxMinDOC_Label"
        Me.MaxMinDOC_Label.Size = New System.Drawing.Size(104, 19)
        Me.MaxMinDOC_Label.TabIndex = 57
        Me.MaxMinDOC_Label.Text = "Max/Min DOC"
        '
        'PercentageComplete
        '
        Me.PercentageComplete.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PercentageComplete.ForeColor = System.Drawing.Color.Blue
        Me.PercentageComplete.Location = New System.Drawing.Point(194, 97)
        Me.PercentageComplete.Name = "PercentageComplete"
        Me.PercentageComplete.Size = New System.Drawing.Size(50, 19)
        Me.PercentageComplete.TabIndex = 59
        Me.PercentageComplete.Text = "100%"
        Me.PercentageComplete.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'StatusDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PercentageComplete)
        Me.Controls.Add(Me.MaxMinDOCAmount)
        Me.Controls.Add(Me.MaxMinDOC_Label)
        Me.Controls.Add(Me.PerPassTime)
        Me.Controls.Add(Me.PerPass_Label)
        Me.Controls.Add(Me.PassInfo)
        Me.Controls.Add(Me.PassInfo_Label)
        Me.Controls.Add(Me.CompletionTime)
        Me.Controls.Add(Me.Completion_Label)
        Me.Controls.Add(Me.ToGoTime)
        Me.Controls.Add(Me.ToGo_Label)
        Me.Controls.Add(Me.ElapsedTime)
        Me.Controls.Add(Me.Elapsed_Label)
        Me.Controls.Add(Me.StartTime)
        Me.Controls.Add(Me.Started_Label)
        Me.Controls.Add(Me.Status)
        Me.Name = "StatusDisplay"
        Me.Size = New System.Drawing.Size(278, 200)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents Started_Label As System.Windows.Forms.Label
    Friend WithEvents ElapsedTime As System.Windows.Forms.Label
    Friend WithEvents Elapsed_Label As System.Windows.Forms.Label
    Friend WithEvents ToGoTime As System.Windows.Forms.Label
    Friend WithEvents ToGo_Label As System.Windows.Forms.Label
    Friend WithEvents CompletionTime As System.Windows.Forms.Label
    Friend WithEvents Completion_Label As System.Windows.Forms.Label
    Friend WithEvents PassInfo_Label As System.Windows.Forms.Label
    Friend WithEvents PassInfo As System.Windows.Forms.Label
    Friend WithEvents PerPass_Label As System.Windows.Forms.Label
    Friend WithEvents PerPassTime As System.Windows.Forms.Label
    Friend WithEvents MaxMinDOCAmount As System.Windows.Forms.Label
    Friend WithEvents MaxMinDOC_Label As System.Windows.Forms.Label
    Friend WithEvents PercentageComplete As System.Windows.Forms.Label
    Friend WithEvents StartTime As System.Windows.Forms.Label
End Class
