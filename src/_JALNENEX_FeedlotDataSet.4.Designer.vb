Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CattleGroupsDataTable
        Inherits Global.System.Data.TypedTableBase(Of CattleGroupsRow)
        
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
            Me.columnSaleOutWeight = MyBase.Columns("SaleOutWeight")
            Me.columnSaleOutBCS9 = MyBase.Columns("SaleOutBCS9")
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
            Me.columnNumAnimalsPurchased = New Global.System.Data.DataColumn("NumAnimalsPurchased", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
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
            Me.columnSaleOutWeight = New Global.System.Data.DataColumn("SaleOutWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleOutWeight)
            Me.columnSaleOutBCS9 = New Global.System.Data.DataColumn("SaleOutBCS9", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSaleOutBCS9)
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
            Me.columnNumAnimalsSold = New Global.System.Data.DataColumn("NumAnimalsSold", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAnimalsSold)
            Me.columnNumAnimalsDied = New Global.System.Data.DataColumn("NumAnimalsDied", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNumAnimalsDied)
            Me.columnNumAnimalsRefed = New Global.System.Data.DataColumn("NumAnimalsRefed", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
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
            RaiseEvent CattleGroupsRowChanged(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CattleGroupsRowChanging(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CattleGroupsRowDeleted(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CattleGroupsRowDeleting(Me, New CattleGroupsRowChangeEvent(CType(e.Row,CattleGroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveCattleGroupsRow(ByVal row As CattleGroupsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As _JALNENEX_FeedlotDataSet = New _JALNENEX_FeedlotDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "CattleGroupsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class CoatConditionDataTable
        Inherits Global.System.Data.TypedTableBase(Of CoatConditionRow)
        
        Private columnCoatCondName As Global.System.Data.DataColumn
        
        Private columnCoatCondIndex As Global.System.Data.DataColumn
        
        Private columnCoatCondExtInsulFactor As Global.System.Data.DataColumn
        
        Private columnCoatCondNotes As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CoatCondition"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CoatCondNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoatCondName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CoatCondIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoatCondIndex
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CoatCondExtInsulFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoatCondExtInsulFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property CoatCondNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCoatCondNotes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As CoatConditionRow
            Get
                Return CType(Me.Rows(index),CoatConditionRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event CoatConditionRowChanging As CoatConditionRowChangeEventHandler
        
    End Class
    
End Class
