' Edits the per-carrier drop-off compensation rates for UPS, FedEx, DHL and the renamable Other
' carrier. On load, the rows read from the DropOff_Compensation setup table fill the rate text
' boxes, shown as currency. Saving writes each carrier's rates back to that table. After a
' successful save, and only if the user confirms, the same rates are copied onto every stored
' DropOff_Packages row, with the air or ground rate chosen by IsGround. All carrier names are
' fixed literals, so the Other rows keep the key "Other" even after the user renames that
' carrier's label.
Imports CommonCode
Imports CommonCode._Convert
Imports CommonCode._Debug
Imports CommonCode._MsgBox
Imports CommonCode.sqlUpdate

Imports CommonMsgBox._MyMsgBox

Imports System.Data.Common

Imports DbCode.RaldeVia_DropOffPackagesDb

Public Class DropOffCompensation_Setup

    Private Sub DropOffCompensation_Setup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolTip1.SetToolTip(cmdUpdate, "Updates all previously saved DropOff records with the above values")
            ToolTip1.SetToolTip(cmdSave, "Saves the above values in Setup")

            ' The Other carrier's display name lives only in user settings. It is restored here
            ' before the rates are read.
            lblOther.Text = My.Settings.CarrierOther

            load_CompensationValues()

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load Compensation Setup form...", "")
        End Try
    End Sub

    Private Sub load_CompensationValues()
        Dim dr As DbDataReader = Nothing

        ' Rows are matched by exact CarrierName text, and a row with any other name is skipped. A
        ' carrier with no row keeps its designer text. If the read call returns False, nothing is
        ' loaded.
        If Read_CompensationSetup(dr) Then

            Do While dr.Read
                ' The values are held as Double so that ToString("C") formats them for the current
                ' culture, for example 12.5 shows as "$12.50" under US settings.
                Dim airComp As Double = 0.0
                Dim groundComp As Double = 0.0

                Select Case Null2DefaultValue(dr.Item("CarrierName"), "")
                    Case Is = "UPS"
                        airComp = Null2DefaultValue(dr.Item("AirCompensation"), 0)
                        txtUPSAirComp.Text = airComp.ToString("C")

                        groundComp = Null2DefaultValue(dr.Item("GroundCompensation"), 0)
                        txtUPSGroundComp.Text = groundComp.ToString("C")

                    Case Is = "FedEx"
                        airComp = Null2DefaultValue(dr.Item("AirCompensation"), 0)
                        txtFedExAirComp.Text = airComp.ToString("C")

                        groundComp = Null2DefaultValue(dr.Item("GroundCompensation"), 0)
                        txtFedExGroundComp.Text = groundComp.ToString("C")

                    ' DHL has only an air rate, so no ground value is read for it here.
                    Case Is = "DHL"
                        airComp = Null2DefaultValue(dr.Item("AirCompensation"), 0)
                        txtDHLAirComp.Text = airComp.ToString("C")

                    Case Is = "Other"
                        airComp = Null2DefaultValue(dr.Item("AirCompensation"), 0)
                        txtOtherAirComp.Text = airComp.ToString("C")

                        groundComp = Null2DefaultValue(dr.Item("GroundCompensation"), 0)
                        txtOtherGroundComp.Text = groundComp.ToString("C")
                End Select
            Loop
            dr.Close()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all seven rate boxes and puts the typed text back into currency form. Val
    ''' reads digits only up to the first character it can't parse. So "$12.5" becomes 12.5 and then
    ''' "$12.50", "abc" becomes "$0.00", and "1,200" becomes 1.
    ''' </summary>
    Private Sub txtUPSAirComp_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDHLAirComp.Validated, txtOtherGroundComp.Validated, txtOtherAirComp.Validated, txtUPSAirComp.Validated, txtUPSGroundComp.Validated, txtFedExGroundComp.Validated, txtFedExAirComp.Validated
        Try
            Dim txt As TextBox = CType(sender, TextBox)

            If txt IsNot Nothing Then
                txt.Text = Val(txt.Text.Replace("$", "")).ToString("C")
            End If
        Catch ex As Exception
            Print_(ex.Message)
        End Try
    End Sub

    Private Function save_CompensationValues(ByVal carriername As String, ByVal aircomp As String, ByVal groundcomp As String) As Boolean
        Dim sqlUD As sqlUpdate = New sqlUpdate
        Dim qry As String = String.Empty

        ' The two Qry_UPDATE calls use the same sqlUD instance with opposite flag pairs. Only the
        ' string returned by the second call is stored in qry and passed to Execute.
        Const PREF As String = "CarrierName = "
        With sqlUD
            ' The "$" that the Validated handler added is stripped so that the value can be
            ' written as a number.
            .Qry_UPDATE("AirCompensation", aircomp.Replace("$", ""), .NUM_, True, False, "DropOff_Compensation", PREF & "'" & carriername & "'", 1)
            qry = .Qry_UPDATE("GroundCompensation", groundcomp.Replace("$", ""), .NUM_, False, True, "DropOff_Compensation", PREF & "'" & carriername & "'", 1)
        End With
        Return Execute(qry)
    End Function

    Private Function save_CarrierCompensation() As Boolean
        Dim b As Boolean = False

        ' The nested checks stop at the first carrier that fails, so any carrier saved before it
        ' stays saved and the method returns False.
        If save_CompensationValues("UPS", txtUPSAirComp.Text, txtUPSGroundComp.Text) = True Then
            If save_CompensationValues("FedEx", txtFedExAirComp.Text, txtFedExGroundComp.Text) = True Then
                ' DHL has no ground text box, so "0" is written as its ground rate.
                If save_CompensationValues("DHL", txtDHLAirComp.Text, "0") = True Then
                    If save_CompensationValues("Other", txtOtherAirComp.Text, txtOtherGroundComp.Text) = True Then
                        b = True
                    End If
                End If
            End If
        End If

        Return b
    End Function

    Private Function update_AirCompensationValues_inPackages(ByVal carriername As String, ByVal aircomp As String) As Boolean
        Dim sqlUD As sqlUpdate = New sqlUpdate
        Dim qry As String = String.Empty

        Const PREF As String = "CarrierName = "
        With sqlUD
            ' Only air-shipped packages (IsGround = False) of this carrier get the air rate, and
            ' every such row is overwritten.
            qry = .Qry_UPDATE("Compensation", aircomp.Replace("$", ""), .NUM_, True, True, "DropOff_Packages", PREF & "'" & carriername & "' And IsGround = False", 1)
        End With
        Return Execute(qry)
    End Function

    Private Function update_GroundCompensationValues_inPackages(ByVal carriername As String, ByVal groundcomp As String) As Boolean
        Dim sqlUD As sqlUpdate = New sqlUpdate
        Dim qry As String = String.Empty

        Const PREF As String = "CarrierName = "
        With sqlUD
            ' This mirrors the air update, but only rows with IsGround = True get the ground rate.
            qry = .Qry_UPDATE("Compensation", groundcomp.Replace("$", ""), .NUM_, True, True, "DropOff_Packages", PREF & "'" & carriername & "' And IsGround = True", 1)
        End With
        Return Execute(qry)
    End Function

    Private Function update_CarrierCompensation() As Boolean
        Dim b As Boolean = False

        ' The order is UPS air and ground, then FedEx, then DHL air only, then Other. If one step
        ' fails, the later carriers are left unchanged and earlier ones stay rewritten.
        If update_AirCompensationValues_inPackages("UPS", txtUPSAirComp.Text) = True Then
            If update_GroundCompensationValues_inPackages("UPS", txtUPSGroundComp.Text) = True Then
                If update_AirCompensationValues_inPackages("FedEx", txtFedExAirComp.Text) = True Then
                    If update_GroundCompensationValues_inPackages("FedEx", txtFedExGroundComp.Text) = True Then
                        If update_AirCompensationValues_inPackages("DHL", txtDHLAirComp.Text) = True Then
                            If update_AirCompensationValues_inPackages("Other", txtOtherAirComp.Text) = True Then
                                If update_GroundCompensationValues_inPackages("Other", txtOtherGroundComp.Text) = True Then
                                    b = True
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Return b
    End Function

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If save_CarrierCompensation() Then
                Informational("Successful !!!", "Saved!")

                ' After a good save, every previous package is rewritten too, once the user
                ' confirms cmdUpdate's question.
                cmdUpdate_Click(sender, e)
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save Compensation values...", "")
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            ' Package rows are rewritten only when the user answers Yes. Any other answer leaves
            ' them as they are, even after a save.
            If Windows.Forms.DialogResult.Yes = Questional("All Compensations for the Previous Packages will be Updated. Continue?", "Update?") Then
                If update_CarrierCompensation() Then
                    Informational("Previous Package Compensations were updated Successfully !!!", "Updated!")
                End If
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to update Package Compensation values...", "")
        End Try
    End Sub

    Private Sub cmdChangeCarrier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeCarrier.Click
        Try
            ' InputBox returns an empty string when cancelled, so cancelling keeps the current
            ' label.
            Dim newName As String = InputBox("Type new Carrier Name below:", "Change Carrier", "Other", -1, -1)

            If newName IsNot Nothing AndAlso newName <> String.Empty Then
                lblOther.Text = newName
            End If

            ' These lines run even when the name is unchanged. They push the label to
            ' DropOffManager's option button and persist it, so both places always show the same
            ' name. The database key stays "Other".
            DropOffManager.optOther.Text = lblOther.Text
            My.Settings.CarrierOther = lblOther.Text

            My.Settings.Save()

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to Change Carrier name...", "")
        End Try
    End Sub

End Class
