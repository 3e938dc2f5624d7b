Namespace _JALNENEX_FeedlotDataSetTableAdapters
    
    Partial Public Class CattleGroupsTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal ParentGroupID As Global.System.Nullable(Of Integer), ByVal ParentGroupName As String, ByVal ParentGroupArrivalDate As Global.System.Nullable(Of Date), ByVal EconID As Global.System.Nullable(Of Integer), ByVal EconName As String, ByVal EconDate As Global.System.Nullable(Of Date), ByVal EnvName As String, ByVal LastUpdateDate As Global.System.Nullable(Of Date), ByVal Notes As String, ByVal PurchaseDate As Global.System.Nullable(Of Date), ByVal NumAnimalsPurchased As Global.System.Nullable(Of Short), ByVal PurchasePrice As Global.System.Nullable(Of Single), ByVal YardageFee As Global.System.Nullable(Of Single), ByVal InterestOnAnimals As Global.System.Nullable(Of Single), ByVal InterestOnFeed As Global.System.Nullable(Of Single), ByVal TruckingInFee As Global.System.Nullable(Of Single), ByVal ProcessingInFee As Global.System.Nullable(Of Single), ByVal NumImplants As Global.System.Nullable(Of Integer), ByVal ImplantCost As Global.System.Nullable(Of Single), ByVal BetaAgonistUsed As Boolean, ByVal SalePercentChoice As Global.System.Nullable(Of Single), ByVal SaleSelectPrice As Global.System.Nullable(Of Single), ByVal SaleChoicePrice As Global.System.Nullable(Of Single), ByVal TruckingOutFee As Global.System.Nullable(Of Single), ByVal SalesFee As Global.System.Nullable(Of Single), ByVal PurchaseInWeight As Global.System.Nullable(Of Single), ByVal PurchaseInBCS9 As Global.System.Nullable(Of Single), ByVal SaleOutWeight As Global.System.Nullable(Of Single), ByVal SaleOutBCS9 As Global.System.Nullable(Of Single), ByVal Sex As String, ByVal FrameSize As String, ByVal BreedType As String, ByVal PurchaseInAgeDays As Global.System.Nullable(Of Short), ByVal AdjustDMI As Boolean, ByVal JALNENEXIntakeBiasAdjust As Boolean, ByVal AutoAdjustDMIEnv As Boolean, ByVal AdjustMaintenance As Boolean, ByVal AutoAdjustMaint As Boolean, ByVal GroupClosed As Boolean, ByVal SaleDate As Global.System.Nullable(Of Date), ByVal NumAnimalsSold As Global.System.Nullable(Of Short), ByVal NumAnimalsDied As Global.System.Nullable(Of Short), ByVal NumAnimalsRefed As Global.System.Nullable(Of Short), ByVal TotalPurchasePrice As Global.System.Nullable(Of Single), ByVal TotalSalePrice As Global.System.Nullable(Of Single), ByVal TotalFeedCost As Global.System.Nullable(Of Single), ByVal TotalYardage As Global.System.Nullable(Of Single), ByVal TotalIntOnAnimals As Global.System.Nullable(Of Single), ByVal TotalIntOnFeed As Global.System.Nullable(Of Single), ByVal TotalSalesCost As Global.System.Nullable(Of Single), ByVal TotalCost As Global.System.Nullable(Of Single), ByVal NetIncomePerHeadSold As Global.System.Nullable(Of Single), ByVal NetIncome As Global.System.Nullable(Of Single), ByVal Original_GroupID As Integer, ByVal Original_GroupName As String, ByVal Original_GroupArrivalDate As Date, ByVal Original_ParentGroupID As Global.System.Nullable(Of Integer), ByVal Original_ParentGroupName As String, ByVal Original_ParentGroupArrivalDate As Global.System.Nullable(Of Date), ByVal Original_EconID As Global.System.Nullable(Of Integer), ByVal Original_EconName As String, ByVal Original_EconDate As Global.System.Nullable(Of Date), ByVal Original_EnvName As String, ByVal Original_LastUpdateDate As Global.System.Nullable(Of Date), ByVal Original_PurchaseDate As Global.System.Nullable(Of Date), ByVal Original_NumAnimalsPurchased As Global.System.Nullable(Of Short), ByVal Original_PurchasePrice As Global.System.Nullable(Of Single), ByVal Original_YardageFee As Global.System.Nullable(Of Single), ByVal Original_InterestOnAnimals As Global.System.Nullable(Of Single), ByVal Original_InterestOnFeed As Global.System.Nullable(Of Single), ByVal Original_TruckingInFee As Global.System.Nullable(Of Single), ByVal Original_ProcessingInFee As Global.System.Nullable(Of Single), ByVal Original_NumImplants As Global.System.Nullable(Of Integer), ByVal Original_ImplantCost As Global.System.Nullable(Of Single), ByVal Original_BetaAgonistUsed As Boolean, ByVal Original_SalePercentChoice As Global.System.Nullable(Of Single), ByVal Original_SaleSelectPrice As Global.System.Nullable(Of Single), ByVal Original_SaleChoicePrice As Global.System.Nullable(Of Single), ByVal Original_TruckingOutFee As Global.System.Nullable(Of Single), ByVal Original_SalesFee As Global.System.Nullable(Of Single), ByVal Original_PurchaseInWeight As Global.System.Nullable(Of Single), ByVal Original_PurchaseInBCS9 As Global.System.Nullable(Of Single), ByVal Original_SaleOutWeight As Global.System.Nullable(Of Single), ByVal Original_SaleOutBCS9 As Global.System.Nullable(Of Single), ByVal Original_Sex As String, ByVal Original_FrameSize As String, ByVal Original_BreedType As String, ByVal Original_PurchaseInAgeDays As Global.System.Nullable(Of Short), ByVal Original_AdjustDMI As Boolean, ByVal Original_JALNENEXIntakeBiasAdjust As Boolean, ByVal Original_AutoAdjustDMIEnv As Boolean, ByVal Original_AdjustMaintenance As Boolean, ByVal Original_AutoAdjustMaint As Boolean, ByVal Original_GroupClosed As Boolean, ByVal Original_SaleDate As Global.System.Nullable(Of Date), ByVal Original_NumAnimalsSold As Global.System.Nullable(Of Short), ByVal Original_NumAnimalsDied As Global.System.Nullable(Of Short), ByVal Original_NumAnimalsRefed As Global.System.Nullable(Of Short), ByVal Original_TotalPurchasePrice As Global.System.Nullable(Of Single), ByVal Original_TotalSalePrice As Global.System.Nullable(Of Single), ByVal Original_TotalFeedCost As Global.System.Nullable(Of Single), ByVal Original_TotalYardage As Global.System.Nullable(Of Single), ByVal Original_TotalIntOnAnimals As Global.System.Nullable(Of Single), ByVal Original_TotalIntOnFeed As Global.System.Nullable(Of Single), ByVal Original_TotalSalesCost As Global.System.Nullable(Of Single), ByVal Original_TotalCost As Global.System.Nullable(Of Single), ByVal Original_NetIncomePerHeadSold As Global.System.Nullable(Of Single), ByVal Original_NetIncome As Global.System.Nullable(Of Single)) As Integer
            If (GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("GroupName")
            Else
                Me.Adapter.UpdateCommand.Parameters(0).Value = CType(GroupName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(1).Value = CType(GroupArrivalDate,Date)
            If (ParentGroupID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(ParentGroupID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (ParentGroupName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(ParentGroupName,String)
            End If
            If (ParentGroupArrivalDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(ParentGroupArrivalDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (EconID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(EconID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (EconName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(EconName,String)
            End If
            If (EconDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(EconDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (EnvName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(EnvName,String)
            End If
            If (LastUpdateDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(LastUpdateDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Notes Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(Notes,String)
            End If
            If (PurchaseDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(PurchaseDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsPurchased.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(NumAnimalsPurchased.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (PurchasePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(PurchasePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (YardageFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(YardageFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (InterestOnAnimals.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(InterestOnAnimals.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (InterestOnFeed.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(InterestOnFeed.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (TruckingInFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(TruckingInFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (ProcessingInFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(ProcessingInFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (NumImplants.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(NumImplants.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (ImplantCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(ImplantCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(21).Value = CType(BetaAgonistUsed,Boolean)
            If (SalePercentChoice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(SalePercentChoice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (SaleSelectPrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(SaleSelectPrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (SaleChoicePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(SaleChoicePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (TruckingOutFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(TruckingOutFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (SalesFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(SalesFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (PurchaseInWeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(PurchaseInWeight.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (PurchaseInBCS9.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(PurchaseInBCS9.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (SaleOutWeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(SaleOutWeight.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (SaleOutBCS9.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(SaleOutBCS9.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (Sex Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Sex,String)
            End If
            If (FrameSize Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(FrameSize,String)
            End If
            If (BreedType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(BreedType,String)
            End If
            If (PurchaseInAgeDays.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(PurchaseInAgeDays.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(AdjustDMI,Boolean)
            Me.Adapter.UpdateCommand.Parameters(36).Value = CType(JALNENEXIntakeBiasAdjust,Boolean)
            Me.Adapter.UpdateCommand.Parameters(37).Value = CType(AutoAdjustDMIEnv,Boolean)
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(AdjustMaintenance,Boolean)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(AutoAdjustMaint,Boolean)
            Me.Adapter.UpdateCommand.Parameters(40).Value = CType(GroupClosed,Boolean)
            If (SaleDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(SaleDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsSold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(NumAnimalsSold.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsDied.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(NumAnimalsDied.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (NumAnimalsRefed.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(NumAnimalsRefed.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = Global.System.DBNull.Value
            End If
            If (TotalPurchasePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(TotalPurchasePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (TotalSalePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(TotalSalePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = Global.System.DBNull.Value
            End If
            If (TotalFeedCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(TotalFeedCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (TotalYardage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(TotalYardage.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = Global.System.DBNull.Value
            End If
            If (TotalIntOnAnimals.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(TotalIntOnAnimals.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (TotalIntOnFeed.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(TotalIntOnFeed.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = Global.System.DBNull.Value
            End If
            If (TotalSalesCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(TotalSalesCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (TotalCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(TotalCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = Global.System.DBNull.Value
            End If
            If (NetIncomePerHeadSold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(NetIncomePerHeadSold.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (NetIncome.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(NetIncome.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(55).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(56).Value = CType(Original_GroupID,Integer)
            If (Original_GroupName Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_GroupName")
            Else
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_GroupName,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(58).Value = CType(Original_GroupArrivalDate,Date)
            If (Original_ParentGroupID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(Original_ParentGroupID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(60).Value = Global.System.DBNull.Value
            End If
            If (Original_ParentGroupName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(Original_ParentGroupName,String)
            End If
            If (Original_ParentGroupArrivalDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(Original_ParentGroupArrivalDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(64).Value = Global.System.DBNull.Value
            End If
            If (Original_EconID.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(Original_EconID.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(66).Value = Global.System.DBNull.Value
            End If
            If (Original_EconName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(Original_EconName,String)
            End If
            If (Original_EconDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(Original_EconDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(70).Value = Global.System.DBNull.Value
            End If
            If (Original_EnvName Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(Original_EnvName,String)
            End If
            If (Original_LastUpdateDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(Original_LastUpdateDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(74).Value = Global.System.DBNull.Value
            End If
            If (Original_PurchaseDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(Original_PurchaseDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(76).Value = Global.System.DBNull.Value
            End If
            If (Original_NumAnimalsPurchased.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(Original_NumAnimalsPurchased.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(78).Value = Global.System.DBNull.Value
            End If
            If (Original_PurchasePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(Original_PurchasePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(80).Value = Global.System.DBNull.Value
            End If
            If (Original_YardageFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(Original_YardageFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(82).Value = Global.System.DBNull.Value
            End If
            If (Original_InterestOnAnimals.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(Original_InterestOnAnimals.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(84).Value = Global.System.DBNull.Value
            End If
            If (Original_InterestOnFeed.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(Original_InterestOnFeed.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(86).Value = Global.System.DBNull.Value
            End If
            If (Original_TruckingInFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(Original_TruckingInFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(88).Value = Global.System.DBNull.Value
            End If
            If (Original_ProcessingInFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(Original_ProcessingInFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(90).Value = Global.System.DBNull.Value
            End If
            If (Original_NumImplants.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Original_NumImplants.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(92).Value = Global.System.DBNull.Value
            End If
            If (Original_ImplantCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = CType(Original_ImplantCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(93).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(94).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(95).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(96).Value = CType(Original_BetaAgonistUsed,Boolean)
            If (Original_SalePercentChoice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = CType(Original_SalePercentChoice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(97).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(98).Value = Global.System.DBNull.Value
            End If
            If (Original_SaleSelectPrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = CType(Original_SaleSelectPrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(99).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(100).Value = Global.System.DBNull.Value
            End If
            If (Original_SaleChoicePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = CType(Original_SaleChoicePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(101).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(102).Value = Global.System.DBNull.Value
            End If
            If (Original_TruckingOutFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = CType(Original_TruckingOutFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(103).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(104).Value = Global.System.DBNull.Value
            End If
            If (Original_SalesFee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = CType(Original_SalesFee.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(105).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(106).Value = Global.System.DBNull.Value
            End If
            If (Original_PurchaseInWeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = CType(Original_PurchaseInWeight.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(107).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(108).Value = Global.System.DBNull.Value
            End If
            If (Original_PurchaseInBCS9.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = CType(Original_PurchaseInBCS9.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(109).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(110).Value = Global.System.DBNull.Value
            End If
            If (Original_SaleOutWeight.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = CType(Original_SaleOutWeight.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(111).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(112).Value = Global.System.DBNull.Value
            End If
            If (Original_SaleOutBCS9.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = CType(Original_SaleOutBCS9.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(113).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(114).Value = Global.System.DBNull.Value
            End If
            If (Original_Sex Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(115).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(116).Value = CType(Original_Sex,String)
            End If
            If (Original_FrameSize Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(117).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(118).Value = CType(Original_FrameSize,String)
            End If
            If (Original_BreedType Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(119).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(120).Value = CType(Original_BreedType,String)
            End If
            If (Original_PurchaseInAgeDays.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = CType(Original_PurchaseInAgeDays.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(121).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(122).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(123).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(124).Value = CType(Original_AdjustDMI,Boolean)
            Me.Adapter.UpdateCommand.Parameters(125).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(126).Value = CType(Original_JALNENEXIntakeBiasAdjust,Boolean)
            Me.Adapter.UpdateCommand.Parameters(127).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(128).Value = CType(Original_AutoAdjustDMIEnv,Boolean)
            Me.Adapter.UpdateCommand.Parameters(129).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(130).Value = CType(Original_AdjustMaintenance,Boolean)
            Me.Adapter.UpdateCommand.Parameters(131).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(132).Value = CType(Original_AutoAdjustMaint,Boolean)
            Me.Adapter.UpdateCommand.Parameters(133).Value = CType(0,Object)
            Me.Adapter.UpdateCommand.Parameters(134).Value = CType(Original_GroupClosed,Boolean)
            If (Original_SaleDate.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = CType(Original_SaleDate.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(135).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(136).Value = Global.System.DBNull.Value
            End If
            If (Original_NumAnimalsSold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = CType(Original_NumAnimalsSold.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(137).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(138).Value = Global.System.DBNull.Value
            End If
            If (Original_NumAnimalsDied.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = CType(Original_NumAnimalsDied.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(139).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(140).Value = Global.System.DBNull.Value
            End If
            If (Original_NumAnimalsRefed.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = CType(Original_NumAnimalsRefed.Value,Short)
            Else
                Me.Adapter.UpdateCommand.Parameters(141).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(142).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalPurchasePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = CType(Original_TotalPurchasePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(143).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(144).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalSalePrice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = CType(Original_TotalSalePrice.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(145).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(146).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalFeedCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = CType(Original_TotalFeedCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(147).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(148).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalYardage.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = CType(Original_TotalYardage.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(149).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(150).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalIntOnAnimals.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = CType(Original_TotalIntOnAnimals.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(151).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(152).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalIntOnFeed.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = CType(Original_TotalIntOnFeed.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(153).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(154).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalSalesCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = CType(Original_TotalSalesCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(155).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(156).Value = Global.System.DBNull.Value
            End If
            If (Original_TotalCost.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = CType(Original_TotalCost.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(157).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(158).Value = Global.System.DBNull.Value
            End If
            If (Original_NetIncomePerHeadSold.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = CType(Original_NetIncomePerHeadSold.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(159).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(160).Value = Global.System.DBNull.Value
            End If
            If (Original_NetIncome.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = CType(Original_NetIncome.Value,Single)
            Else
                Me.Adapter.UpdateCommand.Parameters(161).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(162).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
    End Class
    
End Namespace
