Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EnvironmentDataTable
        Inherits Global.System.Data.TypedTableBase(Of EnvironmentRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnEnvID = MyBase.Columns("EnvID")
            Me.columnEnvName = MyBase.Columns("EnvName")
            Me.columnEnvIndex = MyBase.Columns("EnvIndex")
            Me.columnLastUpdateDate = MyBase.Columns("LastUpdateDate")
            Me.columnNotes = MyBase.Columns("Notes")
            Me.columnJanTemp = MyBase.Columns("JanTemp")
            Me.columnFebTemp = MyBase.Columns("FebTemp")
            Me.columnMarTemp = MyBase.Columns("MarTemp")
            Me.columnAprTemp = MyBase.Columns("AprTemp")
            Me.columnMayTemp = MyBase.Columns("MayTemp")
            Me.columnJunTemp = MyBase.Columns("JunTemp")
            Me.columnJulTemp = MyBase.Columns("JulTemp")
            Me.columnAugTemp = MyBase.Columns("AugTemp")
            Me.columnSepTemp = MyBase.Columns("SepTemp")
            Me.columnOctTemp = MyBase.Columns("OctTemp")
            Me.columnNovTemp = MyBase.Columns("NovTemp")
            Me.columnDecTemp = MyBase.Columns("DecTemp")
            Me.columnJanWindSpd = MyBase.Columns("JanWindSpd")
            Me.columnFebWindSpd = MyBase.Columns("FebWindSpd")
            Me.columnMarWindSpd = MyBase.Columns("MarWindSpd")
            Me.columnAprWindSpd = MyBase.Columns("AprWindSpd")
            Me.columnMayWindSpd = MyBase.Columns("MayWindSpd")
            Me.columnJunWindSpd = MyBase.Columns("JunWindSpd")
            Me.columnJulWindSpd = MyBase.Columns("JulWindSpd")
            Me.columnAugWindSpd = MyBase.Columns("AugWindSpd")
            Me.columnSepWindSpd = MyBase.Columns("SepWindSpd")
            Me.columnOctWindSpd = MyBase.Columns("OctWindSpd")
            Me.columnNovWindSpd = MyBase.Columns("NovWindSpd")
            Me.columnDecWindSpd = MyBase.Columns("DecWindSpd")
            Me.columnJanMudDepth = MyBase.Columns("JanMudDepth")
            Me.columnFebMudDepth = MyBase.Columns("FebMudDepth")
            Me.columnMarMudDepth = MyBase.Columns("MarMudDepth")
            Me.columnAprMudDepth = MyBase.Columns("AprMudDepth")
            Me.columnMayMudDepth = MyBase.Columns("MayMudDepth")
            Me.columnJunMudDepth = MyBase.Columns("JunMudDepth")
            Me.columnJulMudDepth = MyBase.Columns("JulMudDepth")
            Me.columnAugMudDepth = MyBase.Columns("AugMudDepth")
            Me.columnSepMudDepth = MyBase.Columns("SepMudDepth")
            Me.columnOctMudDepth = MyBase.Columns("OctMudDepth")
            Me.columnNovMudDepth = MyBase.Columns("NovMudDepth")
            Me.columnDecMudDepth = MyBase.Columns("DecMudDepth")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnEnvID = New Global.System.Data.DataColumn("EnvID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvID)
            Me.columnEnvName = New Global.System.Data.DataColumn("EnvName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvName)
            Me.columnEnvIndex = New Global.System.Data.DataColumn("EnvIndex", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnvIndex)
            Me.columnLastUpdateDate = New Global.System.Data.DataColumn("LastUpdateDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdateDate)
            Me.columnNotes = New Global.System.Data.DataColumn("Notes", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNotes)
            Me.columnJanTemp = New Global.System.Data.DataColumn("JanTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanTemp)
            Me.columnFebTemp = New Global.System.Data.DataColumn("FebTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebTemp)
            Me.columnMarTemp = New Global.System.Data.DataColumn("MarTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarTemp)
            Me.columnAprTemp = New Global.System.Data.DataColumn("AprTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprTemp)
            Me.columnMayTemp = New Global.System.Data.DataColumn("MayTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayTemp)
            Me.columnJunTemp = New Global.System.Data.DataColumn("JunTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunTemp)
            Me.columnJulTemp = New Global.System.Data.DataColumn("JulTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulTemp)
            Me.columnAugTemp = New Global.System.Data.DataColumn("AugTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugTemp)
            Me.columnSepTemp = New Global.System.Data.DataColumn("SepTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepTemp)
            Me.columnOctTemp = New Global.System.Data.DataColumn("OctTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctTemp)
            Me.columnNovTemp = New Global.System.Data.DataColumn("NovTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovTemp)
            Me.columnDecTemp = New Global.System.Data.DataColumn("DecTemp", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecTemp)
            Me.columnJanWindSpd = New Global.System.Data.DataColumn("JanWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanWindSpd)
            Me.columnFebWindSpd = New Global.System.Data.DataColumn("FebWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebWindSpd)
            Me.columnMarWindSpd = New Global.System.Data.DataColumn("MarWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarWindSpd)
            Me.columnAprWindSpd = New Global.System.Data.DataColumn("AprWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprWindSpd)
            Me.columnMayWindSpd = New Global.System.Data.DataColumn("MayWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayWindSpd)
            Me.columnJunWindSpd = New Global.System.Data.DataColumn("JunWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunWindSpd)
            Me.columnJulWindSpd = New Global.System.Data.DataColumn("JulWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulWindSpd)
            Me.columnAugWindSpd = New Global.System.Data.DataColumn("AugWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugWindSpd)
            Me.columnSepWindSpd = New Global.System.Data.DataColumn("SepWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepWindSpd)
            Me.columnOctWindSpd = New Global.System.Data.DataColumn("OctWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctWindSpd)
            Me.columnNovWindSpd = New Global.System.Data.DataColumn("NovWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovWindSpd)
            Me.columnDecWindSpd = New Global.System.Data.DataColumn("DecWindSpd", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecWindSpd)
            Me.columnJanMudDepth = New Global.System.Data.DataColumn("JanMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanMudDepth)
            Me.columnFebMudDepth = New Global.System.Data.DataColumn("FebMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebMudDepth)
            Me.columnMarMudDepth = New Global.System.Data.DataColumn("MarMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarMudDepth)
            Me.columnAprMudDepth = New Global.System.Data.DataColumn("AprMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprMudDepth)
            Me.columnMayMudDepth = New Global.System.Data.DataColumn("MayMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayMudDepth)
            Me.columnJunMudDepth = New Global.System.Data.DataColumn("JunMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunMudDepth)
            Me.columnJulMudDepth = New Global.System.Data.DataColumn("JulMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulMudDepth)
            Me.columnAugMudDepth = New Global.System.Data.DataColumn("AugMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugMudDepth)
            Me.columnSepMudDepth = New Global.System.Data.DataColumn("SepMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepMudDepth)
            Me.columnOctMudDepth = New Global.System.Data.DataColumn("OctMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctMudDepth)
            Me.columnNovMudDepth = New Global.System.Data.DataColumn("NovMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovMudDepth)
            Me.columnDecMudDepth = New Global.System.Data.DataColumn("DecMudDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecMudDepth)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnvID}, true))
            Me.columnEnvID.AutoIncrement = true
            Me.columnEnvID.AutoIncrementSeed = -1
            Me.columnEnvID.AutoIncrementStep = -1
            Me.columnEnvID.AllowDBNull = false
            Me.columnEnvID.Unique = true
            Me.columnEnvName.MaxLength = 255
            Me.columnNotes.MaxLength = 536870910
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewEnvironmentRow() As EnvironmentRow
            Return CType(Me.NewRow,EnvironmentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EnvironmentRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EnvironmentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent EnvironmentRowChanged(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent EnvironmentRowChanging(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent EnvironmentRowDeleted(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent EnvironmentRowDeleting(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveEnvironmentRow(ByVal row As EnvironmentRow)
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
            attribute2.FixedValue = "EnvironmentDataTable"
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
    Partial Public Class ModelsDataTable
        Inherits Global.System.Data.TypedTableBase(Of ModelsRow)
        
        Private columnModelID As Global.System.Data.DataColumn
        
        Private columnModelName As Global.System.Data.DataColumn
        
        Private columnModelNotes As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Models"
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
        Public ReadOnly Property ModelIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ModelNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property ModelNotesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnModelNotes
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As ModelsRow
            Get
                Return CType(Me.Rows(index),ModelsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ModelsRowChanging As ModelsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ModelsRowChanged As ModelsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ModelsRowDeleting As ModelsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event ModelsRowDeleted As ModelsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddModelsRow(ByVal row As ModelsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddModelsRow(ByVal ModelName As String, ByVal ModelNotes As String) As ModelsRow
            Dim rowModelsRow As ModelsRow = CType(Me.NewRow,ModelsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, ModelName, ModelNotes}
            rowModelsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowModelsRow)
            Return rowModelsRow
        End Function
        
    End Class
    
End Class
