<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Disclaimer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonOKDisclaimer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(400, 90)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "The environmental flows given by this program are estimates for planning and research. They" & _
            " do not replace a study of the river concerned." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "The map layers and flow series that come with the program are made-up sample data." & _
            " Check every result against local data and expert judgement before it is used in a decis" & _
            "ion."
        '
        'ButtonOKDisclaimer
        '
        Me.ButtonOKDisclaimer.Location = New System.Drawing.Point(345, 125)
        Me.ButtonOKDisclaimer.Name = "ButtonOKDisclaimer"
        Me.ButtonOKDisclaimer.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOKDisclaimer.TabIndex = 0
        Me.ButtonOKDisclaimer.Text = "OK"
        Me.ButtonOKDisclaimer.UseVisualStyleBackColor = True
        '
        'Disclaimer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 163)
        Me.Controls.Add(Me.ButtonOKDisclaimer)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Disclaimer"
        Me.Text = "DISCLAIMER"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonOKDisclaimer As System.Windows.Forms.Button
End Class
