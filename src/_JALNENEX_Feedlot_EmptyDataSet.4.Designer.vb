Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_Feedlot_EmptyDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EnvironmentDataTable
        Inherits Global.System.Data.TypedTableBase(Of EnvironmentRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByEnvID(ByVal EnvID As Integer) As EnvironmentRow
            Return CType(Me.Rows.Find(New Object() {EnvID}),EnvironmentRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EnvironmentDataTable = CType(MyBase.Clone,EnvironmentDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EnvironmentDataTable()
        End Function
        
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
            Me.columnJanCoatCond = MyBase.Columns("JanCoatCond")
            Me.columnFebCoatCond = MyBase.Columns("FebCoatCond")
            Me.columnMarCoatCond = MyBase.Columns("MarCoatCond")
            Me.columnAprCoatCond = MyBase.Columns("AprCoatCond")
            Me.columnMayCoatCond = MyBase.Columns("MayCoatCond")
            Me.columnJunCoatCond = MyBase.Columns("JunCoatCond")
            Me.columnJulCoatCond = MyBase.Columns("JulCoatCond")
            Me.columnAugCoatCond = MyBase.Columns("AugCoatCond")
            Me.columnSepCoatCond = MyBase.Columns("SepCoatCond")
            Me.columnOctCoatCond = MyBase.Columns("OctCoatCond")
            Me.columnNovCoatCond = MyBase.Columns("NovCoatCond")
            Me.columnDecCoatCond = MyBase.Columns("DecCoatCond")
            Me.columnJanHairDepth = MyBase.Columns("JanHairDepth")
            Me.columnFebHairDepth = MyBase.Columns("FebHairDepth")
            Me.columnMarHairDepth = MyBase.Columns("MarHairDepth")
            Me.columnAprHairDepth = MyBase.Columns("AprHairDepth")
            Me.columnMayHairDepth = MyBase.Columns("MayHairDepth")
            Me.columnJunHairDepth = MyBase.Columns("JunHairDepth")
            Me.columnJulHairDepth = MyBase.Columns("JulHairDepth")
            Me.columnAugHairDepth = MyBase.Columns("AugHairDepth")
            Me.columnSepHairDepth = MyBase.Columns("SepHairDepth")
            Me.columnOctHairDepth = MyBase.Columns("OctHairDepth")
            Me.columnNovHairDepth = MyBase.Columns("NovHairDepth")
            Me.columnDecHairDepth = MyBase.Columns("DecHairDepth")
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
            Me.columnJanCoatCond = New Global.System.Data.DataColumn("JanCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanCoatCond)
            Me.columnFebCoatCond = New Global.System.Data.DataColumn("FebCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebCoatCond)
            Me.columnMarCoatCond = New Global.System.Data.DataColumn("MarCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarCoatCond)
            Me.columnAprCoatCond = New Global.System.Data.DataColumn("AprCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprCoatCond)
            Me.columnMayCoatCond = New Global.System.Data.DataColumn("MayCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayCoatCond)
            Me.columnJunCoatCond = New Global.System.Data.DataColumn("JunCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunCoatCond)
            Me.columnJulCoatCond = New Global.System.Data.DataColumn("JulCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulCoatCond)
            Me.columnAugCoatCond = New Global.System.Data.DataColumn("AugCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugCoatCond)
            Me.columnSepCoatCond = New Global.System.Data.DataColumn("SepCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepCoatCond)
            Me.columnOctCoatCond = New Global.System.Data.DataColumn("OctCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctCoatCond)
            Me.columnNovCoatCond = New Global.System.Data.DataColumn("NovCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovCoatCond)
            Me.columnDecCoatCond = New Global.System.Data.DataColumn("DecCoatCond", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecCoatCond)
            Me.columnJanHairDepth = New Global.System.Data.DataColumn("JanHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJanHairDepth)
            Me.columnFebHairDepth = New Global.System.Data.DataColumn("FebHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFebHairDepth)
            Me.columnMarHairDepth = New Global.System.Data.DataColumn("MarHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMarHairDepth)
            Me.columnAprHairDepth = New Global.System.Data.DataColumn("AprHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAprHairDepth)
            Me.columnMayHairDepth = New Global.System.Data.DataColumn("MayHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMayHairDepth)
            Me.columnJunHairDepth = New Global.System.Data.DataColumn("JunHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJunHairDepth)
            Me.columnJulHairDepth = New Global.System.Data.DataColumn("JulHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJulHairDepth)
            Me.columnAugHairDepth = New Global.System.Data.DataColumn("AugHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAugHairDepth)
            Me.columnSepHairDepth = New Global.System.Data.DataColumn("SepHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSepHairDepth)
            Me.columnOctHairDepth = New Global.System.Data.DataColumn("OctHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOctHairDepth)
            Me.columnNovHairDepth = New Global.System.Data.DataColumn("NovHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNovHairDepth)
            Me.columnDecHairDepth = New Global.System.Data.DataColumn("DecHairDepth", GetType(Single), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecHairDepth)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnvID}, true))
            Me.columnEnvID.AutoIncrement = true
            Me.columnEnvID.AutoIncrementSeed = -1
            Me.columnEnvID.AutoIncrementStep = -1
            Me.columnEnvID.AllowDBNull = false
            Me.columnEnvID.Unique = true
            Me.columnEnvName.MaxLength = 255
            Me.columnNotes.MaxLength = 536870910
            Me.columnJanCoatCond.MaxLength = 25
            Me.columnFebCoatCond.MaxLength = 25
            Me.columnMarCoatCond.MaxLength = 25
            Me.columnAprCoatCond.MaxLength = 25
            Me.columnMayCoatCond.MaxLength = 25
            Me.columnJunCoatCond.MaxLength = 25
            Me.columnJulCoatCond.MaxLength = 25
            Me.columnAugCoatCond.MaxLength = 25
            Me.columnSepCoatCond.MaxLength = 25
            Me.columnOctCoatCond.MaxLength = 25
            Me.columnNovCoatCond.MaxLength = 25
            Me.columnDecCoatCond.MaxLength = 25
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
            If (Not (Me.EnvironmentRowChangedEvent) Is Nothing) Then
                RaiseEvent EnvironmentRowChanged(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.EnvironmentRowChangingEvent) Is Nothing) Then
                RaiseEvent EnvironmentRowChanging(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.EnvironmentRowDeletedEvent) Is Nothing) Then
                RaiseEvent EnvironmentRowDeleted(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.EnvironmentRowDeletingEvent) Is Nothing) Then
                RaiseEvent EnvironmentRowDeleting(Me, New EnvironmentRowChangeEvent(CType(e.Row,EnvironmentRow), e.Action))
            End If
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
    Partial Public Class FeedDataDataTable
        Inherits Global.System.Data.TypedTableBase(Of FeedDataRow)
        
        Private columnFeedID As Global.System.Data.DataColumn
        
        Private columnFeedName As Global.System.Data.DataColumn
        
        Private columnSource As Global.System.Data.DataColumn
        
        Private columnSourceID As Global.System.Data.DataColumn
        
        Private columnMill_ID As Global.System.Data.DataColumn
        
        Private columnJALNENEX_ID As Global.System.Data.DataColumn
        
        Private columnFeedType As Global.System.Data.DataColumn
        
        Private columnVaryDM As Global.System.Data.DataColumn
        
        Private columnWorkingPrice As Global.System.Data.DataColumn
        
        Private columnPurchased As Global.System.Data.DataColumn
        
        Private columnOnFarm As Global.System.Data.DataColumn
        
        Private columnAvailable As Global.System.Data.DataColumn
        
        Private columnDensity As Global.System.Data.DataColumn
        
        Private columnFeedDataSource As Global.System.Data.DataColumn
        
        Private columnDM As Global.System.Data.DataColumn
        
        Private columnNEm As Global.System.Data.DataColumn
        
        Private columnNEg As Global.System.Data.DataColumn
        
        Private columnCP As Global.System.Data.DataColumn
        
        Private columnEE As Global.System.Data.DataColumn
        
        Private columnCa As Global.System.Data.DataColumn
        
        Private columnP As Global.System.Data.DataColumn
        
        Private columnCoProduct As Global.System.Data.DataColumn
        
        Private columnLastUpdateDate As Global.System.Data.DataColumn
        
        Private columnNotes As Global.System.Data.DataColumn
        
        Private columnLastEditedBy As Global.System.Data.DataColumn
        
        Private columnPrice_LastUpdateDate As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "FeedData"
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
        Public ReadOnly Property FeedIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeedID
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event FeedDataRowChanging As FeedDataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event FeedDataRowChanged As FeedDataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event FeedDataRowDeleting As FeedDataRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event FeedDataRowDeleted As FeedDataRowChangeEventHandler
        
    End Class
    
End Class
