<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CommandBox = New System.Windows.Forms.TextBox()
        Me.ExecuteButton = New System.Windows.Forms.Button()
        Me.QueryButton = New System.Windows.Forms.Button()
        Me.OutputBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'CommandBox
        '
        Me.CommandBox.Location = New System.Drawing.Point(12, 12)
        Me.CommandBox.Name = "CommandBox"
        Me.CommandBox.Size = New System.Drawing.Size(294, 20)
        Me.CommandBox.TabIndex = 0
        '
        'ExecuteButton
        '
        Me.ExecuteButton.Location = New System.Drawing.Point(312, 10)
        Me.ExecuteButton.Name = "ExecuteButton"
        Me.ExecuteButton.Size = New System.Drawing.Size(75, 23)
        Me.ExecuteButton.TabIndex = 1
        Me.ExecuteButton.Text = "Execute"
        Me.ExecuteButton.UseVisualStyleBackColor = True
        '
        'QueryButton
        '
        Me.QueryButton.Location = New System.Drawing.Point(393, 10)
        Me.QueryButton.Name = "QueryButton"
        Me.QueryButton.Size = New System.Drawing.Size(75, 23)
        Me.QueryButton.TabIndex = 2
        Me.QueryButton.Text = "Query"
        Me.QueryButton.UseVisualStyleBackColor = True
        '
        'OutputBox
        '
        Me.OutputBox.Location = New System.Drawing.Point(12, 41)
        Me.OutputBox.Multiline = True
        Me.OutputBox.Name = "OutputBox"
        Me.OutputBox.ReadOnly = True
        Me.OutputBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OutputBox.Size = New System.Drawing.Size(456, 267)
        Me.OutputBox.TabIndex = 3
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 320)
        Me.Controls.Add(Me.OutputBox)
        Me.Controls.Add(Me.QueryButton)
        Me.Controls.Add(Me.ExecuteButton)
        Me.Controls.Add(Me.CommandBox)
        Me.Name = "Form1"
        Me.Text = "DrariNix"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CommandBox As System.Windows.Forms.TextBox
    Friend WithEvents ExecuteButton As System.Windows.Forms.Button
    Friend WithEvents QueryButton As System.Windows.Forms.Button
    Friend WithEvents OutputBox As System.Windows.Forms.TextBox
End Class
