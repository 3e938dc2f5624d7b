Option Strict Off
Option Explicit On

Namespace _JALNENEX_Feedlot_EmptyDataSetTableAdapters
    
    Partial Public Class CattleGroupsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal ParentGroupID As Global.System.Nullable(Of Integer), ByVal ParentGroupName As String, ByVal ParentGroupArrivalDate As Global.System.Nullable(Of Date), ByVal EconID As Global.System.Nullable(Of Integer), ByVal EconName As String, ByVal EconDate As Global.System.Nullable(Of Date), ByVal EnvName As String, ByVal LastUpdateDate As Global.System.Nullable(Of Date), ByVal Notes As String, ByVal PurchaseDate As Global.System.Nullable(Of Date), ByVal NumAnimalsPurchased As Global.System.Nullable(Of Integer), ByVal PurchasePrice As Global.System.Nullable(Of Single), ByVal YardageFee As Global.System.Nullable(Of Single), ByVal InterestOnAnimals As Global.System.Nullable(Of Single), ByVal InterestOnFeed As Global.System.Nullable(Of Single), ByVal TruckingInFee As Global.System.Nullable(Of Single), ByVal ProcessingInFee As Global.System.Nullable(Of Single), ByVal NumImplants As Global.System.Nullable(Of Integer), ByVal ImplantCost As Global.System.Nullable(Of Single), ByVal BetaAgonistUsed As Boolean, ByVal SalePercentChoice As Global.System.Nullable(Of Single), ByVal SaleSelectPrice As Global.System.Nullable(Of Single), ByVal SaleChoicePrice As Global.System.Nullable(Of Single), ByVal TruckingOutFee As Global.System.Nullable(Of Single), ByVal SalesFee As Global.System.Nullable(Of Single), ByVal PurchaseInWeight As Global.System.Nullable(Of Single), ByVal PurchaseInBCS9 As Global.System.Nullable(Of Single), ByVal PurchaseInShrink As Global.System.Nullable(Of Single), ByVal SaleOutWeight As Global.System.Nullable(Of Single), ByVal SaleOutBCS9 As Global.System.Nullable(Of Single), ByVal SaleOutShrink As Global.System.Nullable(Of Single), ByVal Sex As String, ByVal FrameSize As String, ByVal BreedType As String, ByVal PurchaseInAgeDays As Global.System.Nullable(Of Short), ByVal AdjustDMI As Boolean, ByVal JALNENEXIntakeBiasAdjust As Boolean, ByVal AutoAdjustDMIEnv As Boolean, ByVal AdjustMaintenance As Boolean, ByVal AutoAdjustMaint As Boolean, ByVal GroupClosed As Boolean, ByVal SaleDate As Global.System.Nullable(Of Date), ByVal NumAnimalsSold As Global.System.Nullable(Of Integer), ByVal NumAnimalsDied As Global.System.Nullable(Of Integer), ByVal NumAnimalsRefed As Global.System.Nullable(Of Integer), ByVal TotalPurchasePrice As Global.System.Nullable(Of Single), ByVal TotalSalePrice As Global.System.Nullable(Of Single), ByVal TotalFeedCost As Global.System.Nullable(Of Single), ByVal TotalYardage As Global.System.Nullable(Of Single), ByVal TotalIntOnAnimals As Global.System.Nullable(Of Single), ByVal TotalIntOnFeed As Global.System.Nullable(Of Single), ByVal TotalSalesCost As Global.System.Nullable(Of Single), ByVal TotalCost As Global.System.Nullable(Of Single), ByVal NetIncomePerHeadSold As Global.System.Nullable(Of Single), ByVal NetIncome As Global.System.Nullable(Of Single)) As Integer
            If (GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GroupName")
            Else
                Me.Adapter.InsertCommand.Parameters(0).Value = CType(GroupName,String)
            End If
            Me.Adapter.InsertCommand.Parameters(1).Value = CType(GroupArrivalDate,Date)
            If (ParentGroupID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(ParentGroupID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (ParentGroupName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(ParentGroupName,String)
            End If
            If (ParentGroupArrivalDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(ParentGroupArrivalDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (EconID.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(EconID.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (EconName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(EconName,String)
            End If
            If (EconDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(EconDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (EnvName Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(EnvName,String)
            End If
            If (LastUpdateDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(LastUpdateDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(Notes,String)
            End If
            If (PurchaseDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(PurchaseDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsPurchased.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(NumAnimalsPurchased.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (PurchasePrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(PurchasePrice.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (YardageFee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(YardageFee.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (InterestOnAnimals.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(InterestOnAnimals.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (InterestOnFeed.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(InterestOnFeed.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (TruckingInFee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(TruckingInFee.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (ProcessingInFee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(ProcessingInFee.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (NumImplants.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(NumImplants.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (ImplantCost.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(ImplantCost.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(21).Value = CType(BetaAgonistUsed,Boolean)
            If (SalePercentChoice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(SalePercentChoice.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (SaleSelectPrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(SaleSelectPrice.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (SaleChoicePrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(SaleChoicePrice.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (TruckingOutFee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(TruckingOutFee.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (SalesFee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(SalesFee.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (PurchaseInWeight.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(PurchaseInWeight.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (PurchaseInBCS9.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(PurchaseInBCS9.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (PurchaseInShrink.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(PurchaseInShrink.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (SaleOutWeight.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(SaleOutWeight.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (SaleOutBCS9.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(SaleOutBCS9.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (SaleOutShrink.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(SaleOutShrink.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (Sex Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(Sex,String)
            End If
            If (FrameSize Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(FrameSize,String)
            End If
            If (BreedType Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(BreedType,String)
            End If
            If (PurchaseInAgeDays.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(PurchaseInAgeDays.Value,Short)
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.InsertCommand.Parameters(37).Value = CType(AdjustDMI,Boolean)
            Me.Adapter.InsertCommand.Parameters(38).Value = CType(JALNENEXIntakeBiasAdjust,Boolean)
            Me.Adapter.InsertCommand.Parameters(39).Value = CType(AutoAdjustDMIEnv,Boolean)
            Me.Adapter.InsertCommand.Parameters(40).Value = CType(AdjustMaintenance,Boolean)
            Me.Adapter.InsertCommand.Parameters(41).Value = CType(AutoAdjustMaint,Boolean)
            Me.Adapter.InsertCommand.Parameters(42).Value = CType(GroupClosed,Boolean)
            If (SaleDate.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(43).Value = CType(SaleDate.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsSold.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(44).Value = CType(NumAnimalsSold.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsDied.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(45).Value = CType(NumAnimalsDied.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsRefed.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(46).Value = CType(NumAnimalsRefed.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (TotalPurchasePrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(47).Value = CType(TotalPurchasePrice.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (TotalSalePrice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(48).Value = CType(TotalSalePrice.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (TotalFeedCost.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(49).Value = CType(TotalFeedCost.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (TotalYardage.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(50).Value = CType(TotalYardage.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (TotalIntOnAnimals.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(51).Value = CType(TotalIntOnAnimals.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (TotalIntOnFeed.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(52).Value = CType(TotalIntOnFeed.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (TotalSalesCost.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(53).Value = CType(TotalSalesCost.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (TotalCost.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(54).Value = CType(TotalCost.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            If (NetIncomePerHeadSold.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(55).Value = CType(NetIncomePerHeadSold.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (NetIncome.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(56).Value = CType(NetIncome.Value,Single)
            Else
                Me.Adapter.InsertCommand.Parameters(56).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
