Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_Feedlot_EmptyDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class EnvironmentRow
        Inherits Global.System.Data.DataRow
        
        Private tableEnvironment As EnvironmentDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SepTemp() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.SepTempColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SepTemp' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.SepTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OctTemp() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.OctTempColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctTemp' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.OctTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NovTemp() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.NovTempColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovTemp' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.NovTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DecTemp() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.DecTempColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecTemp' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.DecTempColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JanWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JanWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JanWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FebWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.FebWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.FebWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MarWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.MarWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.MarWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AprWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.AprWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.AprWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MayWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.MayWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.MayWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JunWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JunWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JunWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JunWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JulWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JulWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JulWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AugWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.AugWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.AugWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SepWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.SepWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SepWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.SepWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OctWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.OctWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.OctWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NovWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.NovWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.NovWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DecWindSpd() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.DecWindSpdColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecWindSpd' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.DecWindSpdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JanMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JanMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JanMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FebMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.FebMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.FebMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MarMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.MarMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.MarMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AprMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.AprMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.AprMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MayMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.MayMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.MayMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JunMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JunMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JunMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JunMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JulMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JulMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JulMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AugMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.AugMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.AugMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SepMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.SepMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SepMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.SepMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OctMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.OctMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.OctMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NovMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.NovMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NovMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.NovMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DecMudDepth() As Single
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.DecMudDepthColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DecMudDepth' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.DecMudDepthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JanCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JanCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JanCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JanCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FebCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.FebCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FebCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.FebCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MarCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.MarCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MarCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.MarCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AprCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.AprCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AprCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.AprCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MayCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.MayCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MayCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.MayCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JunCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JunCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JunCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JunCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JulCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.JulCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JulCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.JulCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AugCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.AugCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AugCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.AugCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SepCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.SepCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SepCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.SepCoatCondColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OctCoatCond() As String
            Get
                Try 
                    Return CType(Me(Me.tableEnvironment.OctCoatCondColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OctCoatCond' in table 'Environment' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEnvironment.OctCoatCondColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
