Namespace CommonMsgBox

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class ReportPreviewDialog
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
            Me.Label1 = New System.Windows.Forms.Label
            Me.cmbPrinter = New System.Windows.Forms.ComboBox
            Me.cmdPreview = New System.Windows.Forms.Button
            Me.cmdPrint = New System.Windows.Forms.Button
            Me.cmdCancel = New System.Windows.Forms.Button
            Me.SuspendLayout()
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
            Me.Label1.Location = New System.Drawing.Point(12, 15)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(56, 20)
            Me.Label1.TabIndex = 4
            Me.Label1.Text = "Printer:"
            '
            'cmbPrinter
            '
            Me.cmbPrinter.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmbPrinter.ForeColor = System.Drawing.Color.Navy
            Me.cmbPrinter.FormattingEnabled = True
            Me.cmbPrinter.Location = New System.Drawing.Point(16, 40)
            Me.cmbPrinter.Name = "cmbPrinter"
            Me.cmbPrinter.Size = New System.Drawing.Size(330, 28)
            Me.cmbPrinter.TabIndex = 3
            '
            'cmdPreview
            '
            Me.cmdPreview.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdPreview.Location = New System.Drawing.Point(16, 84)
            Me.cmdPreview.Name = "cmdPreview"
            Me.cmdPreview.Size = New System.Drawing.Size(100, 36)
            Me.cmdPreview.TabIndex = 0
            Me.cmdPreview.Text = "Preview"
            Me.cmdPreview.UseVisualStyleBackColor = True
            '
            'cmdPrint
            '
            Me.cmdPrint.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdPrint.Location = New System.Drawing.Point(131, 84)
            Me.cmdPrint.Name = "cmdPrint"
            Me.cmdPrint.Size = New System.Drawing.Size(100, 36)
            Me.cmdPrint.TabIndex = 1
            Me.cmdPrint.Text = "Print"
            Me.cmdPrint.UseVisualStyleBackColor = True
            '
            'cmdCancel
            '
            Me.cmdCancel.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmdCancel.Location = New System.Drawing.Point(246, 84)
            Me.cmdCancel.Name = "cmdCancel"
            Me.cmdCancel.Size = New System.Drawing.Size(100, 36)
            Me.cmdCancel.TabIndex = 2
            Me.cmdCancel.Text = "Cancel"
            Me.cmdCancel.UseVisualStyleBackColor = True
            '
            'ReportPreviewDialog
            '
            Me.AcceptButton = Me.cmdPreview
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.CancelButton = Me.cmdCancel
            Me.ClientSize = New System.Drawing.Size(362, 136)
            Me.Controls.Add(Me.cmdCancel)
            Me.Controls.Add(Me.cmdPrint)
            Me.Controls.Add(Me.cmdPreview)
            Me.Controls.Add(Me.cmbPrinter)
            Me.Controls.Add(Me.Label1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
            Me.Name = "ReportPreviewDialog"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Preview or Print Report"
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents cmbPrinter As System.Windows.Forms.ComboBox
        Friend WithEvents cmdPreview As System.Windows.Forms.Button
        Friend WithEvents cmdPrint As System.Windows.Forms.Button
        Friend WithEvents cmdCancel As System.Windows.Forms.Button
    End Class

End Namespace
