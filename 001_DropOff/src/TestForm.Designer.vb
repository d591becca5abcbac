<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestForm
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
        Me.cmdOpenDOM = New System.Windows.Forms.Button
        Me.cmdDHL = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdOpenDOM
        '
        Me.cmdOpenDOM.Location = New System.Drawing.Point(53, 158)
        Me.cmdOpenDOM.Name = "cmdOpenDOM"
        Me.cmdOpenDOM.Size = New System.Drawing.Size(163, 33)
        Me.cmdOpenDOM.TabIndex = 0
        Me.cmdOpenDOM.Text = "Open Drop Off Manager"
        Me.cmdOpenDOM.UseVisualStyleBackColor = True
        '
        'cmdDHL
        '
        Me.cmdDHL.Location = New System.Drawing.Point(53, 49)
        Me.cmdDHL.Name = "cmdDHL"
        Me.cmdDHL.Size = New System.Drawing.Size(163, 33)
        Me.cmdDHL.TabIndex = 1
        Me.cmdDHL.Text = "Test DHL Upload"
        Me.cmdDHL.UseVisualStyleBackColor = True
        '
        'TestForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.cmdDHL)
        Me.Controls.Add(Me.cmdOpenDOM)
        Me.Name = "TestForm"
        Me.Text = "TestForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdOpenDOM As System.Windows.Forms.Button
    Friend WithEvents cmdDHL As System.Windows.Forms.Button
End Class
