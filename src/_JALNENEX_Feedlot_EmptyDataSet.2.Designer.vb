Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_Feedlot_EmptyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CattleGroupsDataTable
        Inherits Global.System.Data.TypedTableBase(Of CattleGroupsRow)
        
        Private columnGroupID As Global.System.Data.DataColumn
        
        Private columnGroupName As Global.System.Data.DataColumn
        
        Private columnGroupArrivalDate As Global.System.Data.DataColumn
        
        Private columnParentGroupID As Global.System.Data.DataColumn
        
        Private columnParentGroupName As Global.System.Data.DataColumn
        
        Private columnParentGroupArrivalDate As Global.System.Data.DataColumn
        
        Private columnEconID As Global.System.Data.DataColumn
        
        Private columnEconName As Global.System.Data.DataColumn
        
        Private columnEconDate As Global.System.Data.DataColumn
        
        Private columnEnvName As Global.System.Data.DataColumn
        
        Private columnLastUpdateDate As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnPurchaseDate As Global.System.Data.DataColumn
        
        Private columnNumAnimalsPurchased As Global.System.Data.DataColumn
        
        Private columnPurchasePrice As Global.System.Data.DataColumn
        
        Private columnYardageFee As Global.System.Data.DataColumn
        
        Private columnInterestOnAnimals As Global.System.Data.DataColumn
        
        Private columnInterestOnFeed As Global.System.Data.DataColumn
        
        Private columnTruckingInFee As Global.System.Data.DataColumn
        
        Private columnProcessingInFee As Global.System.Data.DataColumn
        
        Private columnNumImplants As Global.System.Data.DataColumn
        
        Private columnImplantCost As Global.System.Data.DataColumn
        
        Private columnBetaAgonistUsed As Global.System.Data.DataColumn
        
        Private columnSalePercentChoice As Global.System.Data.DataColumn
        
        Private columnSaleSelectPrice As Global.System.Data.DataColumn
        
        Private columnSaleChoicePrice As Global.System.Data.DataColumn
        
        Private columnTruckingOutFee As Global.System.Data.DataColumn
        
        Private columnSalesFee As Global.System.Data.DataColumn
        
        Private columnPurchaseInWeight As Global.System.Data.DataColumn
        
        Private columnPurchaseInBCS9 As Global.System.Data.DataColumn
        
        Private columnPurchaseInShrink As Global.System.Data.DataColumn
        
        Private columnSaleOutWeight As Global.System.Data.DataColumn
        
        Private columnSaleOutBCS9 As Global.System.Data.DataColumn
        
        Private columnSaleOutShrink As Global.System.Data.DataColumn
        
        Private columnSex As Global.System.Data.DataColumn
        
        Private columnFrameSize As Global.System.Data.DataColumn
        
        Private columnBreedType As Global.System.Data.DataColumn
        
        Private columnPurchaseInAgeDays As Global.System.Data.DataColumn
        
        Private columnAdjustDMI As Global.System.Data.DataColumn
        
        Private columnJALNENEXIntakeBiasAdjust As Global.System.Data.DataColumn
        
        Private columnAutoAdjustDMIEnv As Global.System.Data.DataColumn
        
        Private columnAdjustMaintenance As Global.System.Data.DataColumn
        
        Private columnAutoAdjustMaint As Global.System.Data.DataColumn
        
        Private columnGroupClosed As Global.System.Data.DataColumn
        
        Private columnSaleDate As Global.System.Data.DataColumn
        
        Private columnNumAnimalsSold As Global.System.Data.DataColumn
        
        Private columnNumAnimalsDied As Global.System.Data.DataColumn
        
        Private columnNumAnimalsRefed As Global.System.Data.DataColumn
        
        Private columnTotalPurchasePrice As Global.System.Data.DataColumn
        
        Private columnTotalSalePrice As Global.System.Data.DataColumn
        
        Private columnTotalFeedCost As Global.System.Data.DataColumn
        
        Private columnTotalYardage As Global.System.Data.DataColumn
        
        Private columnTotalIntOnAnimals As Global.System.Data.DataColumn
        
        Private columnTotalIntOnFeed As Global.System.Data.DataColumn
        
        Private columnTotalSalesCost As Global.System.Data.DataColumn
        
        Private columnTotalCost As Global.System.Data.DataColumn
        
        Private columnNetIncomePerHeadSold As Global.System.Data.DataColumn
        
        Private columnNetIncome As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event CattleGroupsRowDeleted As CattleGroupsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddCattleGroupsRow(ByVal row As CattleGroupsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddCattleGroupsRow(ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal ParentGroupID As Integer, ByVal ParentGroupName As String, ByVal ParentGroupArrivalDate As Date, ByVal EconID As Integer, ByVal EconName As String, ByVal EconDate As Date, ByVal _parentEnvironmentRowBy_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_ As EnvironmentRow, ByVal LastUpdateDate As Date, ByVal Notes As String, ByVal PurchaseDate As Date, ByVal NumAnimalsPurchased As Integer, ByVal PurchasePrice As Single, ByVal YardageFee As Single, ByVal InterestOnAnimals As Single, ByVal InterestOnFeed As Single, ByVal TruckingInFee As Single, ByVal ProcessingInFee As Single, ByVal NumImplants As Integer, ByVal ImplantCost As Single, ByVal BetaAgonistUsed As Boolean, ByVal SalePercentChoice As Single, ByVal SaleSelectPrice As Single, ByVal SaleChoicePrice As Single, ByVal TruckingOutFee As Single, ByVal SalesFee As Single, ByVal PurchaseInWeight As Single, ByVal PurchaseInBCS9 As Single, ByVal PurchaseInShrink As Single, ByVal SaleOutWeight As Single, ByVal SaleOutBCS9 As Single, ByVal SaleOutShrink As Single, ByVal Sex As String, ByVal FrameSize As String, ByVal BreedType As String, ByVal PurchaseInAgeDays As Short, ByVal AdjustDMI As Boolean, ByVal JALNENEXIntakeBiasAdjust As Boolean, ByVal AutoAdjustDMIEnv As Boolean, ByVal AdjustMaintenance As Boolean, ByVal AutoAdjustMaint As Boolean, ByVal GroupClosed As Boolean, ByVal SaleDate As Date, ByVal NumAnimalsSold As Integer, ByVal NumAnimalsDied As Integer, ByVal NumAnimalsRefed As Integer, ByVal TotalPurchasePrice As Single, ByVal TotalSalePrice As Single, ByVal TotalFeedCost As Single, ByVal TotalYardage As Single, ByVal TotalIntOnAnimals As Single, ByVal TotalIntOnFeed As Single, ByVal TotalSalesCost As Single, ByVal TotalCost As Single, ByVal NetIncomePerHeadSold As Single, ByVal NetIncome As Single) As CattleGroupsRow
            Dim rowCattleGroupsRow As CattleGroupsRow = CType(Me.NewRow,CattleGroupsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, GroupName, GroupArrivalDate, ParentGroupID, ParentGroupName, ParentGroupArrivalDate, EconID, EconName, EconDate, Nothing, LastUpdateDate, Notes, PurchaseDate, NumAnimalsPurchased, PurchasePrice, YardageFee, InterestOnAnimals, InterestOnFeed, TruckingInFee, ProcessingInFee, NumImplants, ImplantCost, BetaAgonistUsed, SalePercentChoice, SaleSelectPrice, SaleChoicePrice, TruckingOutFee, SalesFee, PurchaseInWeight, PurchaseInBCS9, PurchaseInShrink, SaleOutWeight, SaleOutBCS9, SaleOutShrink, Sex, FrameSize, BreedType, PurchaseInAgeDays, AdjustDMI, JALNENEXIntakeBiasAdjust, AutoAdjustDMIEnv, AdjustMaintenance, AutoAdjustMaint, GroupClosed, SaleDate, NumAnimalsSold, NumAnimalsDied, NumAnimalsRefed, TotalPurchasePrice, TotalSalePrice, TotalFeedCost, TotalYardage, TotalIntOnAnimals, TotalIntOnFeed, TotalSalesCost, TotalCost, NetIncomePerHeadSold, NetIncome}
            If (Not (_parentEnvironmentRowBy_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_) Is Nothing) Then
                columnValuesArray(9) = _parentEnvironmentRowBy_BD0CE4D2_B8E2_4A81_A66E_60F6F68DB21B_(1)
            End If
            rowCattleGroupsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowCattleGroupsRow)
            Return rowCattleGroupsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByGroupNameGroupArrivalDate(ByVal GroupName As String, ByVal GroupArrivalDate As Date) As CattleGroupsRow
            Return CType(Me.Rows.Find(New Object() {GroupName, GroupArrivalDate}),CattleGroupsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CattleGroupsDataTable = CType(MyBase.Clone,CattleGroupsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CattleGroupsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnGroupID = MyBase.Columns("GroupID")
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnGroupArrivalDate = MyBase.Columns("GroupArrivalDate")
            Me.columnParentGroupID = MyBase.Columns("ParentGroupID")
            Me.columnParentGroupName = MyBase.Columns("ParentGroupName")
            Me.columnParentGroupArrivalDate = MyBase.Columns("ParentGroupArrivalDate")
            Me.columnEconID = MyBase.Columns("EconID")
            Me.columnEconName = MyBase.Columns("EconName")
            Me.columnEconDate = MyBase.Columns("EconDate")
            Me.columnEnvName = MyBase.Columns("EnvName")
            Me.columnLastUpdateDate = MyBase.Columns("LastUpdateDate")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnNumAnimalsPurchased = MyBase.Columns("NumAnimalsPurchased")
            Me.columnPurchasePrice = MyBase.Columns("PurchasePrice")
            Me.columnYardageFee = MyBase.Columns("YardageFee")
            Me.columnInterestOnAnimals = MyBase.Columns("InterestOnAnimals")
            Me.columnInterestOnFeed = MyBase.Columns("InterestOnFeed")
            Me.columnTruckingInFee = MyBase.Columns("TruckingInFee")
            Me.columnProcessingInFee = MyBase.Columns("ProcessingInFee")
            Me.columnNumImplants = MyBase.Columns("NumImplants")
            Me.columnImplantCost = MyBase.Columns("ImplantCost")
            Me.columnBetaAgonistUsed = MyBase.Columns("BetaAgonistUsed")
            Me.columnSalePercentChoice = MyBase.Columns("SalePercentChoice")
            Me.columnSaleSelectPrice = MyBase.Columns("SaleSelectPrice")
            Me.columnSaleChoicePrice = MyBase.Columns("SaleChoicePrice")
            Me.columnTruckingOutFee = MyBase.Columns("TruckingOutFee")
            Me.columnSalesFee = MyBase.Columns("SalesFee")
            Me.columnPurchaseInWeight = MyBase.Columns("PurchaseInWeight")
            Me.columnPurchaseInBCS9 = MyBase.Columns("PurchaseInBCS9")
            Me.columnPurchaseInShrink = MyBase.Columns("PurchaseInShrink")
            Me.columnSaleOutWeight = MyBase.Columns("SaleOutWeight")
            Me.columnSaleOutBCS9 = MyBase.Columns("SaleOutBCS9")
            Me.columnSaleOutShrink = MyBase.Columns("SaleOutShrink")
            Me.columnSex = MyBase.Columns("Sex")
            Me.columnFrameSize = MyBase.Columns("FrameSize")
            Me.columnBreedType = MyBase.Columns("BreedType")
            Me.columnPurchaseInAgeDays = MyBase.Columns("PurchaseInAgeDays")
            Me.columnAdjustDMI = MyBase.Columns("AdjustDMI")
            Me.columnJALNENEXIntakeBiasAdjust = MyBase.Columns("JALNENEXIntakeBiasAdjust")
            Me.columnAutoAdjustDMIEnv = MyBase.Columns("AutoAdjustDMIEnv")
            Me.columnAdjustMaintenance = MyBase.Columns("AdjustMaintenance")
            Me.columnAutoAdjustMaint = MyBase.Columns("AutoAdjustMaint")
            Me.columnGroupClosed = MyBase.Columns("GroupClosed")
            Me.columnSaleDate = MyBase.Columns("SaleDate")
            Me.columnNumAnimalsSold = MyBase.Columns("NumAnimalsSold")
            Me.columnNumAnimalsDied = MyBase.Columns("NumAnimalsDied")
            Me.columnNumAnimalsRefed = MyBase.Columns("NumAnimalsRefed")
            Me.columnTotalPurchasePrice = MyBase.Columns("TotalPurchasePrice")
            Me.columnTotalSalePrice = MyBase.Columns("TotalSalePrice")
            Me.columnTotalFeedCost = MyBase.Columns("TotalFeedCost")
            Me.columnTotalYardage = MyBase.Columns("TotalYardage")
            Me.columnTotalIntOnAnimals = MyBase.Columns("TotalIntOnAnimals")
            Me.columnTotalIntOnFeed = MyBase.Columns("TotalIntOnFeed")
            Me.columnTotalSalesCost = MyBase.Columns("TotalSalesCost")
            Me.columnTotalCost = MyBase.Columns("TotalCost")
            Me.columnNetIncomePerHeadSold = MyBase.Columns("NetIncomePerHeadSold")
            Me.columnNetIncome = MyBase.Columns("NetIncome")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnGroupID = New Global.System.Data.DataColumn("GroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupID)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnGroupArrivalDate = New Global.System.Data.DataColumn("GroupArrivalDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupArrivalDate)
            Me.columnParentGroupID = New Global.System.Data.DataColumn("ParentGroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentGroupID)
            Me.columnParentGroupName = New Global.System.Data.DataColumn("ParentGroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentGroupName)
            Me.columnParentGroupArrivalDate = New Global.System.Data.DataColumn("ParentGroupArrivalDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnParentGroupArrivalDate)
            Me.columnEconID = New Global.System.Data.DataColumn("EconID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconID)
            Me.columnEconName = New Global.System.Data.DataColumn("EconName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconName)
            Me.columnEconDate = New Global.System.Data.DataColumn("EconDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconDate)
            Me.columnEnvName = New Global.System.Data.DataColumn("EnvName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvName)
            Me.columnLastUpdateDate = New Global.System.Data.DataColumn("LastUpdateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdateDate)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnPurchaseDate = New Global.System.Data.DataColumn("PurchaseDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseDate)
            Me.columnNumAnimalsPurchased = New Global.System.Data.DataColumn("NumAnimalsPurchased", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAnimalsPurchased)
            Me.columnPurchasePrice = New Global.System.Data.DataColumn("PurchasePrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchasePrice)
            Me.columnYardageFee = New Global.System.Data.DataColumn("YardageFee", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYardageFee)
            Me.columnInterestOnAnimals = New Global.System.Data.DataColumn("InterestOnAnimals", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterestOnAnimals)
            Me.columnInterestOnFeed = New Global.System.Data.DataColumn("InterestOnFeed", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInterestOnFeed)
            Me.columnTruckingInFee = New Global.System.Data.DataColumn("TruckingInFee", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTruckingInFee)
            Me.columnProcessingInFee = New Global.System.Data.DataColumn("ProcessingInFee", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProcessingInFee)
            Me.columnNumImplants = New Global.System.Data.DataColumn("NumImplants", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumImplants)
            Me.columnImplantCost = New Global.System.Data.DataColumn("ImplantCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImplantCost)
            Me.columnBetaAgonistUsed = New Global.System.Data.DataColumn("BetaAgonistUsed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBetaAgonistUsed)
            Me.columnSalePercentChoice = New Global.System.Data.DataColumn("SalePercentChoice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalePercentChoice)
            Me.columnSaleSelectPrice = New Global.System.Data.DataColumn("SaleSelectPrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleSelectPrice)
            Me.columnSaleChoicePrice = New Global.System.Data.DataColumn("SaleChoicePrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleChoicePrice)
            Me.columnTruckingOutFee = New Global.System.Data.DataColumn("TruckingOutFee", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTruckingOutFee)
            Me.columnSalesFee = New Global.System.Data.DataColumn("SalesFee", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSalesFee)
            Me.columnPurchaseInWeight = New Global.System.Data.DataColumn("PurchaseInWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseInWeight)
            Me.columnPurchaseInBCS9 = New Global.System.Data.DataColumn("PurchaseInBCS9", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseInBCS9)
            Me.columnPurchaseInShrink = New Global.System.Data.DataColumn("PurchaseInShrink", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseInShrink)
            Me.columnSaleOutWeight = New Global.System.Data.DataColumn("SaleOutWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleOutWeight)
            Me.columnSaleOutBCS9 = New Global.System.Data.DataColumn("SaleOutBCS9", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleOutBCS9)
            Me.columnSaleOutShrink = New Global.System.Data.DataColumn("SaleOutShrink", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleOutShrink)
            Me.columnSex = New Global.System.Data.DataColumn("Sex", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSex)
            Me.columnFrameSize = New Global.System.Data.DataColumn("FrameSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFrameSize)
            Me.columnBreedType = New Global.System.Data.DataColumn("BreedType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBreedType)
            Me.columnPurchaseInAgeDays = New Global.System.Data.DataColumn("PurchaseInAgeDays", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseInAgeDays)
            Me.columnAdjustDMI = New Global.System.Data.DataColumn("AdjustDMI", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustDMI)
            Me.columnJALNENEXIntakeBiasAdjust = New Global.System.Data.DataColumn("JALNENEXIntakeBiasAdjust", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJALNENEXIntakeBiasAdjust)
            Me.columnAutoAdjustDMIEnv = New Global.System.Data.DataColumn("AutoAdjustDMIEnv", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoAdjustDMIEnv)
            Me.columnAdjustMaintenance = New Global.System.Data.DataColumn("AdjustMaintenance", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAdjustMaintenance)
            Me.columnAutoAdjustMaint = New Global.System.Data.DataColumn("AutoAdjustMaint", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoAdjustMaint)
            Me.columnGroupClosed = New Global.System.Data.DataColumn("GroupClosed", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupClosed)
            Me.columnSaleDate = New Global.System.Data.DataColumn("SaleDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleDate)
            Me.columnNumAnimalsSold = New Global.System.Data.DataColumn("NumAnimalsSold", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAnimalsSold)
            Me.columnNumAnimalsDied = New Global.System.Data.DataColumn("NumAnimalsDied", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAnimalsDied)
            Me.columnNumAnimalsRefed = New Global.System.Data.DataColumn("NumAnimalsRefed", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAnimalsRefed)
            Me.columnTotalPurchasePrice = New Global.System.Data.DataColumn("TotalPurchasePrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalPurchasePrice)
            Me.columnTotalSalePrice = New Global.System.Data.DataColumn("TotalSalePrice", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSalePrice)
            Me.columnTotalFeedCost = New Global.System.Data.DataColumn("TotalFeedCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalFeedCost)
            Me.columnTotalYardage = New Global.System.Data.DataColumn("TotalYardage", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalYardage)
            Me.columnTotalIntOnAnimals = New Global.System.Data.DataColumn("TotalIntOnAnimals", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalIntOnAnimals)
            Me.columnTotalIntOnFeed = New Global.System.Data.DataColumn("TotalIntOnFeed", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalIntOnFeed)
            Me.columnTotalSalesCost = New Global.System.Data.DataColumn("TotalSalesCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalSalesCost)
            Me.columnTotalCost = New Global.System.Data.DataColumn("TotalCost", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotalCost)
            Me.columnNetIncomePerHeadSold = New Global.System.Data.DataColumn("NetIncomePerHeadSold", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetIncomePerHeadSold)
            Me.columnNetIncome = New Global.System.Data.DataColumn("NetIncome", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNetIncome)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGroupName, Me.columnGroupArrivalDate}, true))
            Me.columnGroupID.AutoIncrement = true
            Me.columnGroupID.AutoIncrementSeed = -1
            Me.columnGroupID.AutoIncrementStep = -1
            Me.columnGroupName.AllowDBNull = false
            Me.columnGroupName.MaxLength = 255
            Me.columnGroupArrivalDate.AllowDBNull = false
            Me.columnParentGroupName.MaxLength = 255
            Me.columnEconName.MaxLength = 255
            Me.columnEnvName.MaxLength = 255
            Me.columnNotes.MaxLength = 536870910
            Me.columnSex.MaxLength = 25
            Me.columnFrameSize.MaxLength = 25
            Me.columnBreedType.MaxLength = 25
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewCattleGroupsRow() As CattleGroupsRow
            Return CType(Me.NewRow,CattleGroupsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CattleGroupsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CattleGroupsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.CattleGroupsRowChangedEvent) Is Nothing) Then
                RaiseEvent CattleGroupsRowChanged(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.CattleGroupsRowChangingEvent) Is Nothing) Then
                RaiseEvent CattleGroupsRowChanging(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.CattleGroupsRowDeletedEvent) Is Nothing) Then
                RaiseEvent CattleGroupsRowDeleted(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.CattleGroupsRowDeletingEvent) Is Nothing) Then
                RaiseEvent CattleGroupsRowDeleting(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveCattleGroupsRow(ByVal row As CattleGroupsRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
