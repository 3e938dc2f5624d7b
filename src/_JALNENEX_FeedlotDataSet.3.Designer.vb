Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of SettingsRow)
        
        Private columnSettingsID As Global.System.Data.DataColumn
        
        Private columnSettingsName As Global.System.Data.DataColumn
        
        Private columnLastUpdateDate As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnMainFolder As Global.System.Data.DataColumn
        
        Private columnModeID As Global.System.Data.DataColumn
        
        Private columnModeName As Global.System.Data.DataColumn
        
        Private columnModelID As Global.System.Data.DataColumn
        
        Private columnModelName As Global.System.Data.DataColumn
        
        Private columnEconID As Global.System.Data.DataColumn
        
        Private columnEconName As Global.System.Data.DataColumn
        
        Private columnEconDate As Global.System.Data.DataColumn
        
        Private columnEnvName As Global.System.Data.DataColumn
        
        Private columnAdjustDMI As Global.System.Data.DataColumn
        
        Private columnJALNENEXIntakeBiasAdjust As Global.System.Data.DataColumn
        
        Private columnAutoAdjustDMIEnv As Global.System.Data.DataColumn
        
        Private columnAdjustMaintenance As Global.System.Data.DataColumn
        
        Private columnAutoAdjustMaint As Global.System.Data.DataColumn
        
        Private columnCurrencyID As Global.System.Data.DataColumn
        
        Private columnCurrencySymbol As Global.System.Data.DataColumn
        
        Private columnBaseUnits As Global.System.Data.DataColumn
        
        Private columnForagesDecimalFormat As Global.System.Data.DataColumn
        
        Private columnConcentratesDecimalFormat As Global.System.Data.DataColumn
        
        Private columnMineralsDecimalFormat As Global.System.Data.DataColumn
        
        Private columnCompositesDecimalFormat As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SettingsRowDeleted As SettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddSettingsRow(ByVal row As SettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddSettingsRow(ByVal SettingsName As String, ByVal LastUpdateDate As Date, ByVal Notes As String, ByVal MainFolder As String, ByVal ModeID As Integer, ByVal parentModesRowByModesSettings As ModesRow, ByVal ModelID As Integer, ByVal parentModelsRowByModelsSettings As ModelsRow, ByVal EconID As Integer, ByVal EconName As String, ByVal EconDate As Date, ByVal parentEnvironmentRowByEnvironmentSettings As EnvironmentRow, ByVal AdjustDMI As Boolean, ByVal JALNENEXIntakeBiasAdjust As Boolean, ByVal AutoAdjustDMIEnv As Boolean, ByVal AdjustMaintenance As Boolean, ByVal AutoAdjustMaint As Boolean, ByVal CurrencyID As Integer, ByVal parentCurrenciesRowByCurrenciesSettings As CurrenciesRow, ByVal BaseUnits As String, ByVal ForagesDecimalFormat As String, ByVal ConcentratesDecimalFormat As String, ByVal MineralsDecimalFormat As String, ByVal CompositesDecimalFormat As String) As SettingsRow
            Dim rowSettingsRow As SettingsRow = CType(Me.NewRow,SettingsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, SettingsName, LastUpdateDate, Notes, MainFolder, ModeID, Nothing, ModelID, Nothing, EconID, EconName, EconDate, Nothing, AdjustDMI, JALNENEXIntakeBiasAdjust, AutoAdjustDMIEnv, AdjustMaintenance, AutoAdjustMaint, CurrencyID, Nothing, BaseUnits, ForagesDecimalFormat, ConcentratesDecimalFormat, MineralsDecimalFormat, CompositesDecimalFormat}
            If (Not (parentModesRowByModesSettings) Is Nothing) Then
                columnValuesArray(6) = parentModesRowByModesSettings(1)
            End If
            If (Not (parentModelsRowByModelsSettings) Is Nothing) Then
                columnValuesArray(8) = parentModelsRowByModelsSettings(1)
            End If
            If (Not (parentEnvironmentRowByEnvironmentSettings) Is Nothing) Then
                columnValuesArray(12) = parentEnvironmentRowByEnvironmentSettings(1)
            End If
            If (Not (parentCurrenciesRowByCurrenciesSettings) Is Nothing) Then
                columnValuesArray(19) = parentCurrenciesRowByCurrenciesSettings(1)
            End If
            rowSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSettingsRow)
            Return rowSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindBySettingsID(ByVal SettingsID As Integer) As SettingsRow
            Return CType(Me.Rows.Find(New Object() {SettingsID}),SettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SettingsDataTable = CType(MyBase.Clone,SettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SettingsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSettingsID = MyBase.Columns("SettingsID")
            Me.columnSettingsName = MyBase.Columns("SettingsName")
            Me.columnLastUpdateDate = MyBase.Columns("LastUpdateDate")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnMainFolder = MyBase.Columns("MainFolder")
            Me.columnModeID = MyBase.Columns("ModeID")
            Me.columnModeName = MyBase.Columns("ModeName")
            Me.columnModelID = MyBase.Columns("ModelID")
            Me.columnModelName = MyBase.Columns("ModelName")
            Me.columnEconID = MyBase.Columns("EconID")
            Me.columnEconName = MyBase.Columns("EconName")
            Me.columnEconDate = MyBase.Columns("EconDate")
            Me.columnEnvName = MyBase.Columns("EnvName")
            Me.columnAdjustDMI = MyBase.Columns("AdjustDMI")
            Me.columnJALNENEXIntakeBiasAdjust = MyBase.Columns("JALNENEXIntakeBiasAdjust")
            Me.columnAutoAdjustDMIEnv = MyBase.Columns("AutoAdjustDMIEnv")
            Me.columnAdjustMaintenance = MyBase.Columns("AdjustMaintenance")
            Me.columnAutoAdjustMaint = MyBase.Columns("AutoAdjustMaint")
            Me.columnCurrencyID = MyBase.Columns("CurrencyID")
            Me.columnCurrencySymbol = MyBase.Columns("CurrencySymbol")
            Me.columnBaseUnits = MyBase.Columns("BaseUnits")
            Me.columnForagesDecimalFormat = MyBase.Columns("ForagesDecimalFormat")
            Me.columnConcentratesDecimalFormat = MyBase.Columns("ConcentratesDecimalFormat")
            Me.columnMineralsDecimalFormat = MyBase.Columns("MineralsDecimalFormat")
            Me.columnCompositesDecimalFormat = MyBase.Columns("CompositesDecimalFormat")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSettingsID = New Global.System.Data.DataColumn("SettingsID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettingsID)
            Me.columnSettingsName = New Global.System.Data.DataColumn("SettingsName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSettingsName)
            Me.columnLastUpdateDate = New Global.System.Data.DataColumn("LastUpdateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdateDate)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnMainFolder = New Global.System.Data.DataColumn("MainFolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainFolder)
            Me.columnModeID = New Global.System.Data.DataColumn("ModeID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModeID)
            Me.columnModeName = New Global.System.Data.DataColumn("ModeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModeName)
            Me.columnModelID = New Global.System.Data.DataColumn("ModelID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelID)
            Me.columnModelName = New Global.System.Data.DataColumn("ModelName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModelName)
            Me.columnEconID = New Global.System.Data.DataColumn("EconID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconID)
            Me.columnEconName = New Global.System.Data.DataColumn("EconName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconName)
            Me.columnEconDate = New Global.System.Data.DataColumn("EconDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEconDate)
            Me.columnEnvName = New Global.System.Data.DataColumn("EnvName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvName)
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
            Me.columnCurrencyID = New Global.System.Data.DataColumn("CurrencyID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencyID)
            Me.columnCurrencySymbol = New Global.System.Data.DataColumn("CurrencySymbol", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrencySymbol)
            Me.columnBaseUnits = New Global.System.Data.DataColumn("BaseUnits", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseUnits)
            Me.columnForagesDecimalFormat = New Global.System.Data.DataColumn("ForagesDecimalFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnForagesDecimalFormat)
            Me.columnConcentratesDecimalFormat = New Global.System.Data.DataColumn("ConcentratesDecimalFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConcentratesDecimalFormat)
            Me.columnMineralsDecimalFormat = New Global.System.Data.DataColumn("MineralsDecimalFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMineralsDecimalFormat)
            Me.columnCompositesDecimalFormat = New Global.System.Data.DataColumn("CompositesDecimalFormat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompositesDecimalFormat)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSettingsID}, true))
            Me.columnSettingsID.AutoIncrement = true
            Me.columnSettingsID.AutoIncrementSeed = -1
            Me.columnSettingsID.AutoIncrementStep = -1
            Me.columnSettingsID.AllowDBNull = false
            Me.columnSettingsID.Unique = true
            Me.columnSettingsName.MaxLength = 50
            Me.columnNotes.MaxLength = 536870910
            Me.columnMainFolder.MaxLength = 255
            Me.columnModeName.MaxLength = 20
            Me.columnModelName.MaxLength = 20
            Me.columnEconName.MaxLength = 255
            Me.columnEnvName.MaxLength = 255
            Me.columnCurrencySymbol.MaxLength = 10
            Me.columnBaseUnits.MaxLength = 10
            Me.columnForagesDecimalFormat.MaxLength = 10
            Me.columnConcentratesDecimalFormat.MaxLength = 10
            Me.columnMineralsDecimalFormat.MaxLength = 10
            Me.columnCompositesDecimalFormat.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewSettingsRow() As SettingsRow
            Return CType(Me.NewRow,SettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SettingsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent SettingsRowChanged(Me, New SettingsRowChangeEvent(CType(e.Row,SettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent SettingsRowChanging(Me, New SettingsRowChangeEvent(CType(e.Row,SettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SettingsRowDeleted(Me, New SettingsRowChangeEvent(CType(e.Row,SettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SettingsRowDeleting(Me, New SettingsRowChangeEvent(CType(e.Row,SettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveSettingsRow(ByVal row As SettingsRow)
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
            attribute2.FixedValue = "SettingsDataTable"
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
        
        Private columnSaleOutWeight As Global.System.Data.DataColumn
        
        Private columnSaleOutBCS9 As Global.System.Data.DataColumn
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "CattleGroups"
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
        Public ReadOnly Property GroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GroupArrivalDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupArrivalDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ParentGroupIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentGroupID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ParentGroupNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentGroupName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ParentGroupArrivalDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnParentGroupArrivalDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EconIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEconID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EconNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEconName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property EconDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEconDate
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
        Public ReadOnly Property LastUpdateDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastUpdateDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property
        
    End Class
    
End Class
