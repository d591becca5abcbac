Imports System.Data.Common

Namespace DbCode

    ''' <summary>
    ''' The packages customers drop off for a carrier to pick up (DropOff_Packages) and what the
    ''' store is paid per package by carrier (DropOff_Compensation).
    ''' </summary>
    Public Module RaldeVia_DropOffPackagesDb
        Public path2db As String

        Public Function Read_CompensationSetup(ByRef dreader As DbDataReader) As Boolean
            Return Read(path2db, "Select [CarrierName], [AirCompensation], [GroundCompensation] From DropOff_Compensation", dreader)
        End Function

        ''' <summary>
        ''' Each customer name once; a package left without a name gives one NULL row.
        ''' </summary>
        Public Function Read_CustomerNames(ByRef dreader As DbDataReader) As Boolean
            Return Read(path2db, "Select Distinct [CustomerName] From DropOff_Packages Order by [CustomerName]", dreader)
        End Function

        ''' <summary>
        ''' The compensation for one package of the carrier: 0 when DropOff_Compensation has no row
        ''' for it.
        ''' </summary>
        Public Function Get_Compensation(ByVal carrierName As String, ByVal isGround As Boolean, ByRef compensation As Double) As Boolean
            Dim dreader As DbDataReader = Nothing
            compensation = 0
            If Read(path2db, "Select [AirCompensation], [GroundCompensation] From DropOff_Compensation Where [CarrierName] = @CarrierName", dreader, "@CarrierName", carrierName) Then
                If dreader.Read Then
                    compensation = CDbl(CommonCode._Convert.Null2DefaultValue(dreader.Item(If(isGround, "GroundCompensation", "AirCompensation")), 0))
                End If
                dreader.Close()
                Get_Compensation = True
            End If
        End Function

        Public Function Add_Package(ByVal customerName As String, ByVal carrierName As String, ByVal isGround As Boolean, ByVal compensation As Double, ByVal dropOffDate As Date) As Boolean
            Return _SQLite.Execute(path2db, "Insert Into DropOff_Packages ([CustomerName], [CarrierName], [IsGround], [Compensation], [DropOffDate]) Values (@CustomerName, @CarrierName, @IsGround, @Compensation, @DropOffDate)",
                "@CustomerName", customerName, "@CarrierName", carrierName, "@IsGround", isGround, "@Compensation", compensation, "@DropOffDate", dropOffDate)
        End Function

        ''' <summary>
        ''' Stamps manifestDate on the carrier's packages that have no ManifestDate yet; isGround
        ''' Nothing takes ground and air alike. count is the number of packages stamped.
        ''' </summary>
        Public Function Set_ManifestDate(ByVal carrierName As String, ByVal isGround As Boolean?, ByVal manifestDate As Date, ByRef count As Integer) As Boolean
            Try
                Using cmd As DbCommand = Create_Command(path2db, "Update DropOff_Packages Set [ManifestDate] = @ManifestDate Where [CarrierName] = @CarrierName And (@IsGround Is Null Or [IsGround] = @IsGround) And [ManifestDate] Is Null",
                                                        New Object() {"@ManifestDate", manifestDate, "@CarrierName", carrierName, "@IsGround", isGround})
                    count = cmd.ExecuteNonQuery()
                    cmd.Connection.Close()
                End Using
                Set_ManifestDate = True
            Catch ex As Exception
                CommonCode._MsgBox.ErrorMessage(ex, "Failed to stamp the manifest date...", "")
            End Try
        End Function

        Public Function Execute(ByVal sql As String) As Boolean
            Return _SQLite.Execute(path2db, sql)
        End Function
    End Module

End Namespace
