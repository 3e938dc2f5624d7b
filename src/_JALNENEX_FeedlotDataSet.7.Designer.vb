Option Strict Off
Option Explicit On

Partial Public Class _JALNENEX_FeedlotDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CattleGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tableCattleGroups As CattleGroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ParentGroupName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.ParentGroupNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentGroupName' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.ParentGroupNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ParentGroupArrivalDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.ParentGroupArrivalDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ParentGroupArrivalDate' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.ParentGroupArrivalDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EconID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.EconIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EconID' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.EconIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EconName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.EconNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EconName' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.EconNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EconDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.EconDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EconDate' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.EconDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EnvName() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.EnvNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnvName' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.EnvNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property LastUpdateDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.LastUpdateDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUpdateDate' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.LastUpdateDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Notes() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.NotesColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Notes' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.NotesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PurchaseDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.PurchaseDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseDate' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.PurchaseDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NumAnimalsPurchased() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.NumAnimalsPurchasedColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumAnimalsPurchased' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.NumAnimalsPurchasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PurchasePrice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.PurchasePriceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchasePrice' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.PurchasePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property YardageFee() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.YardageFeeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'YardageFee' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.YardageFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property InterestOnAnimals() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.InterestOnAnimalsColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InterestOnAnimals' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.InterestOnAnimalsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property InterestOnFeed() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.InterestOnFeedColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InterestOnFeed' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.InterestOnFeedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TruckingInFee() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.TruckingInFeeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TruckingInFee' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.TruckingInFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ProcessingInFee() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.ProcessingInFeeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProcessingInFee' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.ProcessingInFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NumImplants() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.NumImplantsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NumImplants' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.NumImplantsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ImplantCost() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.ImplantCostColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImplantCost' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.ImplantCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BetaAgonistUsed() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.BetaAgonistUsedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BetaAgonistUsed' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.BetaAgonistUsedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SalePercentChoice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SalePercentChoiceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalePercentChoice' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SalePercentChoiceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SaleSelectPrice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SaleSelectPriceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleSelectPrice' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SaleSelectPriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SaleChoicePrice() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SaleChoicePriceColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleChoicePrice' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SaleChoicePriceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TruckingOutFee() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.TruckingOutFeeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TruckingOutFee' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.TruckingOutFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SalesFee() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SalesFeeColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalesFee' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SalesFeeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PurchaseInWeight() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.PurchaseInWeightColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseInWeight' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.PurchaseInWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PurchaseInBCS9() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.PurchaseInBCS9Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseInBCS9' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.PurchaseInBCS9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SaleOutWeight() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SaleOutWeightColumn),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleOutWeight' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SaleOutWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SaleOutBCS9() As Single
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SaleOutBCS9Column),Single)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SaleOutBCS9' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SaleOutBCS9Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Sex() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.SexColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sex' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.SexColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FrameSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.FrameSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FrameSize' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.FrameSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BreedType() As String
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.BreedTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BreedType' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.BreedTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PurchaseInAgeDays() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.PurchaseInAgeDaysColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PurchaseInAgeDays' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.PurchaseInAgeDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AdjustDMI() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.AdjustDMIColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustDMI' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.AdjustDMIColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property JALNENEXIntakeBiasAdjust() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.JALNENEXIntakeBiasAdjustColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'JALNENEXIntakeBiasAdjust' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.JALNENEXIntakeBiasAdjustColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AutoAdjustDMIEnv() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.AutoAdjustDMIEnvColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AutoAdjustDMIEnv' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.AutoAdjustDMIEnvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AdjustMaintenance() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.AdjustMaintenanceColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustMaintenance' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.AdjustMaintenanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property AutoAdjustMaint() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCattleGroups.AutoAdjustMaintColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AutoAdjustMaint' in table 'CattleGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCattleGroups.AutoAdjustMaintColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
