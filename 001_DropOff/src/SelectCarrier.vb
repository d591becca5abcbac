' Lets the user pick a carrier for a manifest run and hands that choice to DropOffManager. Loading
' relabels the USPS option as Canada Post for Canadian store owners and takes the Other label from
' settings. Checking any option retitles the run button, and clicking it stores the chosen label
' and closes the form.
Imports CommonCode

Public Class SelectCarrier
    Private Sub SelectCarrier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '       Canada Post Manifest is different
        If "Canada" = _DropOff.StoreOwner.Country Then optUSPS.Text = "Canada Post"

        optOther.Text = My.Settings.CarrierOther
    End Sub

    ''' <summary>
    ''' Returns the text of the first checked option in this order. If none of these five is
    ''' checked, it falls back to the Other text.
    ''' </summary>
    Private ReadOnly Property SelectedCarrier() As String
        Get
            '   Test checked radio buttons
            Select Case True
                Case optDHL.Checked : Return optDHL.Text
                Case optFedExAir.Checked : Return optFedExAir.Text
                Case optFedExGround.Checked : Return optFedExGround.Text
                Case optUPS.Checked : Return optUPS.Text
                Case optUSPS.Checked : Return optUSPS.Text
            End Select

            '   Default to Other
            Return optOther.Text
        End Get
    End Property

    Private Sub optUPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUPS.CheckedChanged, optUSPS.CheckedChanged, optDHL.CheckedChanged, optFedExAir.CheckedChanged, optOther.CheckedChanged, optFedExGround.CheckedChanged
        Try
            Dim radSender As RadioButton = CType(sender, RadioButton)

            ' Unchecking the previous option also raises this event, so only the newly checked
            ' button with a non-empty label updates the caption.
            If Not radSender Is Nothing AndAlso radSender.Checked AndAlso Not String.IsNullOrEmpty(radSender.Text) Then
                cmdRunManifest.Text = String.Format("Run {0}", radSender.Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdRunManifest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunManifest.Click
        Try
            ' The stored value is the visible label, so a Canadian store receives "Canada Post"
            ' rather than the USPS text.
            DropOffManager.ManifestSelectedCarrier = SelectedCarrier

            Me.Close()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to capture selected carrier...", "")
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without setting ManifestSelectedCarrier.
        Me.Close()
    End Sub
End Class
