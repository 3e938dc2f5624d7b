Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    
    Partial Public Class Periods1DataTable
        Inherits Global.System.Data.TypedTableBase(Of Periods1Row)

        Private columnPeriodID As Global.System.Data.DataColumn

        Private columnGroupID As Global.System.Data.DataColumn

        Private columnGroupName As Global.System.Data.DataColumn

        Private columnGroupArrivalDate As Global.System.Data.DataColumn

        Private columnPeriodName As Global.System.Data.DataColumn

        Private columnPeriodStartDate As Global.System.Data.DataColumn

        Private columnPeriodPen As Global.System.Data.DataColumn

        Private columnPeriodDays As Global.System.Data.DataColumn

        Private columnPeriodInWeight As Global.System.Data.DataColumn

        Private columnPeriodInputtedADG As Global.System.Data.DataColumn

        Private columnPeriodDeathLossPerc As Global.System.Data.DataColumn

        Private columnPeriodInputtedDMI As Global.System.Data.DataColumn

        Private columnPeriodStartNumAnimals As Global.System.Data.DataColumn

        Private columnPeriodManualDMIAdj As Global.System.Data.DataColumn

        Private columnPeriodManualEnvAdj As Global.System.Data.DataColumn

        Private columnPeriodTemperature As Global.System.Data.DataColumn

        Private columnPeriodWindSpeed As Global.System.Data.DataColumn

        Private columnPeriodCoatCondition As Global.System.Data.DataColumn

        Private columnPeriodHairDepth As Global.System.Data.DataColumn

        Private columnPeriodRecipeName As Global.System.Data.DataColumn

        Private columnLastUpdateDate As Global.System.Data.DataColumn

        Private columnNotes As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property NotesColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnNotes
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),
         Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Default ReadOnly Property Item(ByVal index As Integer) As Periods1Row
            Get
                Return CType(Me.Rows(index), Periods1Row)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event Periods1RowChanging As Periods1RowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event Periods1RowChanged As Periods1RowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event Periods1RowDeleting As Periods1RowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Event Periods1RowDeleted As Periods1RowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Overloads Sub AddPeriods1Row(ByVal row As Periods1Row)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Overloads Function AddPeriods1Row(ByVal GroupID As Integer, ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal PeriodName As String, ByVal PeriodStartDate As Date, ByVal parentPensRowByPensPeriods1 As PensRow, ByVal PeriodDays As Short, ByVal PeriodInWeight As Single, ByVal PeriodInputtedADG As Single, ByVal PeriodDeathLossPerc As Single, ByVal PeriodInputtedDMI As Single, ByVal PeriodStartNumAnimals As Short, ByVal PeriodManualDMIAdj As Single, ByVal PeriodManualEnvAdj As Single, ByVal PeriodTemperature As Single, ByVal PeriodWindSpeed As Single, ByVal parentCoatConditionRowByCoatConditionPeriods1 As CoatConditionRow, ByVal PeriodHairDepth As Single, ByVal parentRecipesRowByRecipesPeriods1 As RecipesRow, ByVal LastUpdateDate As Date, ByVal Notes As String) As Periods1Row
            Dim rowPeriods1Row As Periods1Row = CType(Me.NewRow(), Periods1Row)
            Dim columnValuesArray() As Object = New Object() {Nothing, GroupID, GroupName, GroupArrivalDate, PeriodName, PeriodStartDate, Nothing, PeriodDays, PeriodInWeight, PeriodInputtedADG, PeriodDeathLossPerc, PeriodInputtedDMI, PeriodStartNumAnimals, PeriodManualDMIAdj, PeriodManualEnvAdj, PeriodTemperature, PeriodWindSpeed, Nothing, PeriodHairDepth, Nothing, LastUpdateDate, Notes}
            If (parentPensRowByPensPeriods1 IsNot Nothing) Then
                columnValuesArray(6) = parentPensRowByPensPeriods1(0)
            End If
            If (parentCoatConditionRowByCoatConditionPeriods1 IsNot Nothing) Then
                columnValuesArray(17) = parentCoatConditionRowByCoatConditionPeriods1(0)
            End If
            If (parentRecipesRowByRecipesPeriods1 IsNot Nothing) Then
                columnValuesArray(19) = parentRecipesRowByRecipesPeriods1(1)
            End If
            rowPeriods1Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowPeriods1Row)
            Return rowPeriods1Row
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Function FindByGroupNameGroupArrivalDatePeriodName(ByVal GroupName As String, ByVal GroupArrivalDate As Date, ByVal PeriodName As String) As Periods1Row
            Return CType(Me.Rows.Find(New Object() {GroupName, GroupArrivalDate, PeriodName}), Periods1Row)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Periods1DataTable = CType(MyBase.Clone, Periods1DataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Periods1DataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Friend Sub InitVars()
            Me.columnPeriodID = MyBase.Columns("PeriodID")
            Me.columnGroupID = MyBase.Columns("GroupID")
            Me.columnGroupName = MyBase.Columns("GroupName")
            Me.columnGroupArrivalDate = MyBase.Columns("GroupArrivalDate")
            Me.columnPeriodName = MyBase.Columns("PeriodName")
            Me.columnPeriodStartDate = MyBase.Columns("PeriodStartDate")
            Me.columnPeriodPen = MyBase.Columns("PeriodPen")
            Me.columnPeriodDays = MyBase.Columns("PeriodDays")
            Me.columnPeriodInWeight = MyBase.Columns("PeriodInWeight")
            Me.columnPeriodInputtedADG = MyBase.Columns("PeriodInputtedADG")
            Me.columnPeriodDeathLossPerc = MyBase.Columns("PeriodDeathLossPerc")
            Me.columnPeriodInputtedDMI = MyBase.Columns("PeriodInputtedDMI")
            Me.columnPeriodStartNumAnimals = MyBase.Columns("PeriodStartNumAnimals")
            Me.columnPeriodManualDMIAdj = MyBase.Columns("PeriodManualDMIAdj")
            Me.columnPeriodManualEnvAdj = MyBase.Columns("PeriodManualEnvAdj")
            Me.columnPeriodTemperature = MyBase.Columns("PeriodTemperature")
            Me.columnPeriodWindSpeed = MyBase.Columns("PeriodWindSpeed")
            Me.columnPeriodCoatCondition = MyBase.Columns("PeriodCoatCondition")
            Me.columnPeriodHairDepth = MyBase.Columns("PeriodHairDepth")
            Me.columnPeriodRecipeName = MyBase.Columns("PeriodRecipeName")
            Me.columnLastUpdateDate = MyBase.Columns("LastUpdateDate")
            Me.columnNotes = MyBase.Columns("Notes")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Private Sub InitClass()
            Me.columnPeriodID = New Global.System.Data.DataColumn("PeriodID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodID)
            Me.columnGroupID = New Global.System.Data.DataColumn("GroupID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupID)
            Me.columnGroupName = New Global.System.Data.DataColumn("GroupName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupName)
            Me.columnGroupArrivalDate = New Global.System.Data.DataColumn("GroupArrivalDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupArrivalDate)
            Me.columnPeriodName = New Global.System.Data.DataColumn("PeriodName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodName)
            Me.columnPeriodStartDate = New Global.System.Data.DataColumn("PeriodStartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodStartDate)
            Me.columnPeriodPen = New Global.System.Data.DataColumn("PeriodPen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodPen)
            Me.columnPeriodDays = New Global.System.Data.DataColumn("PeriodDays", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodDays)
            Me.columnPeriodInWeight = New Global.System.Data.DataColumn("PeriodInWeight", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodInWeight)
            Me.columnPeriodInputtedADG = New Global.System.Data.DataColumn("PeriodInputtedADG", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodInputtedADG)
            Me.columnPeriodDeathLossPerc = New Global.System.Data.DataColumn("PeriodDeathLossPerc", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodDeathLossPerc)
            Me.columnPeriodInputtedDMI = New Global.System.Data.DataColumn("PeriodInputtedDMI", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodInputtedDMI)
            Me.columnPeriodStartNumAnimals = New Global.System.Data.DataColumn("PeriodStartNumAnimals", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodStartNumAnimals)
            Me.columnPeriodManualDMIAdj = New Global.System.Data.DataColumn("PeriodManualDMIAdj", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodManualDMIAdj)
            Me.columnPeriodManualEnvAdj = New Global.System.Data.DataColumn("PeriodManualEnvAdj", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodManualEnvAdj)
            Me.columnPeriodTemperature = New Global.System.Data.DataColumn("PeriodTemperature", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodTemperature)
            Me.columnPeriodWindSpeed = New Global.System.Data.DataColumn("PeriodWindSpeed", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodWindSpeed)
            Me.columnPeriodCoatCondition = New Global.System.Data.DataColumn("PeriodCoatCondition", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodCoatCondition)
            Me.columnPeriodHairDepth = New Global.System.Data.DataColumn("PeriodHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodHairDepth)
            Me.columnPeriodRecipeName = New Global.System.Data.DataColumn("PeriodRecipeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPeriodRecipeName)
            Me.columnLastUpdateDate = New Global.System.Data.DataColumn("LastUpdateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdateDate)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGroupName, Me.columnGroupArrivalDate, Me.columnPeriodName}, True))
            Me.columnPeriodID.AutoIncrement = True
            Me.columnPeriodID.AutoIncrementSeed = -1
            Me.columnPeriodID.AutoIncrementStep = -1
            Me.columnGroupName.AllowDBNull = False
            Me.columnGroupName.MaxLength = 255
            Me.columnGroupArrivalDate.AllowDBNull = False
            Me.columnPeriodName.AllowDBNull = False
            Me.columnPeriodName.MaxLength = 255
            Me.columnPeriodPen.MaxLength = 50
            Me.columnPeriodCoatCondition.MaxLength = 25
            Me.columnPeriodRecipeName.MaxLength = 255
            Me.columnNotes.MaxLength = 536870910
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Function NewPeriods1Row() As Periods1Row
            Return CType(Me.NewRow, Periods1Row)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Periods1Row(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Periods1Row)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Periods1RowChangedEvent) Is Nothing) Then
                RaiseEvent Periods1RowChanged(Me, New Periods1RowChangeEvent(CType(e.Row, Periods1Row), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Periods1RowChangingEvent) Is Nothing) Then
                RaiseEvent Periods1RowChanging(Me, New Periods1RowChangeEvent(CType(e.Row, Periods1Row), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Periods1RowDeletedEvent) Is Nothing) Then
                RaiseEvent Periods1RowDeleted(Me, New Periods1RowChangeEvent(CType(e.Row, Periods1Row), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Periods1RowDeletingEvent) Is Nothing) Then
                RaiseEvent Periods1RowDeleting(Me, New Periods1RowChangeEvent(CType(e.Row, Periods1Row), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Sub RemovePeriods1Row(ByVal row As Periods1Row)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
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
            attribute2.FixedValue = "Periods1DataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.Serializable(),
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>
    Partial Public Class BreedTypeListDataTable
        Inherits Global.System.Data.TypedTableBase(Of BreedTypeListRow)

        Private columnBreedTypeName As Global.System.Data.DataColumn

        Private columnBreedTypeIndex As Global.System.Data.DataColumn

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Sub New()
            MyBase.New
            Me.TableName = "BreedTypeList"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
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

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property BreedTypeNameColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnBreedTypeName
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public ReadOnly Property BreedTypeIndexColumn As Global.System.Data.DataColumn
            Get
                Return Me.columnBreedTypeIndex
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),
         Global.System.ComponentModel.Browsable(false)>
        Public ReadOnly Property Count As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>
        Public Default ReadOnly Property Item(ByVal index As Integer) As BreedTypeListRow
            Get
                Return CType(Me.Rows(index),BreedTypeListRow)
            End Get
        End Property

    End Class

End Class
