Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_Feedlot_EmptyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EconomicsDataTable
        Inherits Global.System.Data.TypedTableBase(Of EconomicsRow)
        
        Private columnEconID As Global.System.Data.DataColumn
        
        Private columnEconName As Global.System.Data.DataColumn
        
        Private columnEconDate As Global.System.Data.DataColumn
        
        Private columnEconIndex As Global.System.Data.DataColumn
        
        Private columnLastUpdateDate As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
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
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event EconomicsRowChanging As EconomicsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event EconomicsRowChanged As EconomicsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event EconomicsRowDeleting As EconomicsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event EconomicsRowDeleted As EconomicsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddEconomicsRow(ByVal row As EconomicsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddEconomicsRow(ByVal EconName As String, ByVal EconDate As Date, ByVal EconIndex As Short, ByVal LastUpdateDate As Date, ByVal Notes As String, ByVal PurchasePrice As Single, ByVal YardageFee As Single, ByVal InterestOnAnimals As Single, ByVal InterestOnFeed As Single, ByVal TruckingInFee As Single, ByVal ProcessingInFee As Single, ByVal NumImplants As Short, ByVal ImplantCost As Single, ByVal BetaAgonistUsed As Boolean, ByVal SalePercentChoice As Single, ByVal SaleSelectPrice As Single, ByVal SaleChoicePrice As Single, ByVal TruckingOutFee As Single, ByVal SalesFee As Single) As EconomicsRow
            Dim rowEconomicsRow As EconomicsRow = CType(Me.NewRow,EconomicsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, EconName, EconDate, EconIndex, LastUpdateDate, Notes, PurchasePrice, YardageFee, InterestOnAnimals, InterestOnFeed, TruckingInFee, ProcessingInFee, NumImplants, ImplantCost, BetaAgonistUsed, SalePercentChoice, SaleSelectPrice, SaleChoicePrice, TruckingOutFee, SalesFee}
            rowEconomicsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowEconomicsRow)
            Return rowEconomicsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EconomicsDataTable = CType(MyBase.Clone,EconomicsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EconomicsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEconID = MyBase.Columns("EconID")
            Me.columnEconName = MyBase.Columns("EconName")
            Me.columnEconDate = MyBase.Columns("EconDate")
            Me.columnEconIndex = MyBase.Columns("EconIndex")
            Me.columnLastUpdateDate = MyBase.Columns("LastUpdateDate")
            Me.columnNotes = MyBase.Columns("Notes")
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEconID = New Global.System.Data.DataColumn("EconID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconID)
            Me.columnEconName = New Global.System.Data.DataColumn("EconName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconName)
            Me.columnEconDate = New Global.System.Data.DataColumn("EconDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconDate)
            Me.columnEconIndex = New Global.System.Data.DataColumn("EconIndex", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconIndex)
            Me.columnLastUpdateDate = New Global.System.Data.DataColumn("LastUpdateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdateDate)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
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
            Me.columnNumImplants = New Global.System.Data.DataColumn("NumImplants", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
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
            Me.columnEconID.AutoIncrement = true
            Me.columnEconID.AutoIncrementSeed = -1
            Me.columnEconID.AutoIncrementStep = -1
            Me.columnEconName.MaxLength = 255
            Me.columnNotes.MaxLength = 536870910
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewEconomicsRow() As EconomicsRow
            Return CType(Me.NewRow,EconomicsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EconomicsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EconomicsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.EconomicsRowChangedEvent) Is Nothing) Then
                RaiseEvent EconomicsRowChanged(Me, New EconomicsRowChangeEvent(CType(e.Row,EconomicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EconomicsRowChangingEvent) Is Nothing) Then
                RaiseEvent EconomicsRowChanging(Me, New EconomicsRowChangeEvent(CType(e.Row,EconomicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EconomicsRowDeletedEvent) Is Nothing) Then
                RaiseEvent EconomicsRowDeleted(Me, New EconomicsRowChangeEvent(CType(e.Row,EconomicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EconomicsRowDeletingEvent) Is Nothing) Then
                RaiseEvent EconomicsRowDeleting(Me, New EconomicsRowChangeEvent(CType(e.Row,EconomicsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveEconomicsRow(ByVal row As EconomicsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As _JALNENEX_Feedlot_EmptyDataSet = New _JALNENEX_Feedlot_EmptyDataSet()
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
            attribute2.FixedValue = "EconomicsDataTable"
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
    Partial Public Class EnvironmentDataTable
        Inherits Global.System.Data.TypedTableBase(Of EnvironmentRow)
        
        Private columnEnvID As Global.System.Data.DataColumn
        
        Private columnEnvName As Global.System.Data.DataColumn
        
        Private columnEnvIndex As Global.System.Data.DataColumn
        
        Private columnLastUpdateDate As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnJanTemp As Global.System.Data.DataColumn
        
        Private columnFebTemp As Global.System.Data.DataColumn
        
        Private columnMarTemp As Global.System.Data.DataColumn
        
        Private columnAprTemp As Global.System.Data.DataColumn
        
        Private columnMayTemp As Global.System.Data.DataColumn
        
        Private columnJunTemp As Global.System.Data.DataColumn
        
        Private columnJulTemp As Global.System.Data.DataColumn
        
        Private columnAugTemp As Global.System.Data.DataColumn
        
        Private columnSepTemp As Global.System.Data.DataColumn
        
        Private columnOctTemp As Global.System.Data.DataColumn
        
        Private columnNovTemp As Global.System.Data.DataColumn
        
        Private columnDecTemp As Global.System.Data.DataColumn
        
        Private columnJanWindSpd As Global.System.Data.DataColumn
        
        Private columnFebWindSpd As Global.System.Data.DataColumn
        
        Private columnMarWindSpd As Global.System.Data.DataColumn
        
        Private columnAprWindSpd As Global.System.Data.DataColumn
        
        Private columnMayWindSpd As Global.System.Data.DataColumn
        
        Private columnJunWindSpd As Global.System.Data.DataColumn
        
        Private columnJulWindSpd As Global.System.Data.DataColumn
        
        Private columnAugWindSpd As Global.System.Data.DataColumn
        
        Private columnSepWindSpd As Global.System.Data.DataColumn
        
        Private columnOctWindSpd As Global.System.Data.DataColumn
        
        Private columnNovWindSpd As Global.System.Data.DataColumn
        
        Private columnDecWindSpd As Global.System.Data.DataColumn
        
        Private columnJanMudDepth As Global.System.Data.DataColumn
        
        Private columnFebMudDepth As Global.System.Data.DataColumn
        
        Private columnMarMudDepth As Global.System.Data.DataColumn
        
        Private columnAprMudDepth As Global.System.Data.DataColumn
        
        Private columnMayMudDepth As Global.System.Data.DataColumn
        
        Private columnJunMudDepth As Global.System.Data.DataColumn
        
        Private columnJulMudDepth As Global.System.Data.DataColumn
        
        Private columnAugMudDepth As Global.System.Data.DataColumn
        
        Private columnSepMudDepth As Global.System.Data.DataColumn
        
        Private columnOctMudDepth As Global.System.Data.DataColumn
        
        Private columnNovMudDepth As Global.System.Data.DataColumn
        
        Private columnDecMudDepth As Global.System.Data.DataColumn
        
        Private columnJanCoatCond As Global.System.Data.DataColumn
        
        Private columnFebCoatCond As Global.System.Data.DataColumn
        
        Private columnMarCoatCond As Global.System.Data.DataColumn
        
        Private columnAprCoatCond As Global.System.Data.DataColumn
        
        Private columnMayCoatCond As Global.System.Data.DataColumn
        
        Private columnJunCoatCond As Global.System.Data.DataColumn
        
        Private columnJulCoatCond As Global.System.Data.DataColumn
        
        Private columnAugCoatCond As Global.System.Data.DataColumn
        
        Private columnSepCoatCond As Global.System.Data.DataColumn
        
        Private columnOctCoatCond As Global.System.Data.DataColumn
        
        Private columnNovCoatCond As Global.System.Data.DataColumn
        
        Private columnDecCoatCond As Global.System.Data.DataColumn
        
        Private columnJanHairDepth As Global.System.Data.DataColumn
        
        Private columnFebHairDepth As Global.System.Data.DataColumn
        
        Private columnMarHairDepth As Global.System.Data.DataColumn
        
        Private columnAprHairDepth As Global.System.Data.DataColumn
        
        Private columnMayHairDepth As Global.System.Data.DataColumn
        
        Private columnJunHairDepth As Global.System.Data.DataColumn
        
        Private columnJulHairDepth As Global.System.Data.DataColumn
        
        Private columnAugHairDepth As Global.System.Data.DataColumn
        
        Private columnSepHairDepth As Global.System.Data.DataColumn
        
        Private columnOctHairDepth As Global.System.Data.DataColumn
        
        Private columnNovHairDepth As Global.System.Data.DataColumn
        
        Private columnDecHairDepth As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Environment"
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
        Public ReadOnly Property EnvIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnvID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EnvNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnvName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EnvIndexColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnvIndex
            End Get
        End Property
        
    End Class
    
End Class
