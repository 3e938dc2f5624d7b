Imports MathNet.Numerics
Imports MathNet.Numerics.LinearAlgebra
Imports MathNet.Numerics.LinearAlgebra.Storage
Imports MathNet.Numerics.LinearAlgebra.Single
Imports MathNet.Numerics.LinearAlgebra.Double
Imports MathNet.Numerics.LinearRegression


''' <summary>
''' Fits price, the dependent property, against nutrient properties of clsFeed by multiple linear
''' regression. All the work happens in the analysis constructors. Failures show a message box and
''' set RegressionFailed instead of throwing, so callers must test that flag before reading any
''' result.
''' </summary>
Public Class clsFeedPricing

    Public Property Feeds As List(Of clsFeed)
    Public Property DependentVar As String
    Public Property IndependentVars As List(Of String)
    Private DependentValues() As Double
    Private IndependentValues(,) As Double
    Public Property DependentVector As Vector(Of Double)
    Public Property IndependentMatrix As Matrix(Of Double)
    Private SelectedFeeds() As Boolean
    Public Property Parameters() As Vector(Of Double)
    Public Property PredictedDepVector As Vector(Of Double)
    Private PredictedDepValues() As Double
    Private _SuppliedDepValuesAF() As Double
    Private _SuppliedDepValuesDM() As Double
    Private _PredictedDepValuesAF() As Double
    Private _PredictedDepValuesDM() As Double
    Private _PredMinusSuppDepValuesAF() As Double
    Private _PredMinusSuppDepValuesDM() As Double
    Private _PredOverSuppDepValuesDM() As Double
    ''' <summary>
    ''' Min starts very high and Max very low so the comparisons in BuildOtherValues can move each
    ''' toward the observed ratios.
    ''' </summary>
    Public Property POverSMinDM As Double = 1000000.0R
    Public Property POverSMaxDM As Double = -1000000.0R
    Public Property CoefOfDetermination As Double
    Public Property StandardError As Double
    Public Property PopulationStdError As Double
    Public Property RSquared As Double
    Public Property R As Double
    Public Property Observations As Integer
    Public Property SelectedFeedsCount As Integer

    Public Property RegressionFailed As Boolean = False

    Public Property SuppliedDepValuesAF As Double()
        Get
            Return _SuppliedDepValuesAF
        End Get
        Set(value As Double())
            _SuppliedDepValuesAF = value
        End Set
    End Property

    ''' <summary>
    ''' The indexed overload reads or writes one element. The array form returns the backing array
    ''' itself, so changing its elements changes this object's results.
    ''' </summary>
    Public Property SuppliedDepValuesAF(I As Integer) As Double
        Get
            Return _SuppliedDepValuesAF(I)
        End Get
        Set(value As Double)
            _SuppliedDepValuesAF(I) = value
        End Set
    End Property

    Public Property SuppliedDepValuesDM As Double()
        Get
            Return _SuppliedDepValuesDM
        End Get
        Set(value As Double())
            _SuppliedDepValuesDM = value
        End Set
    End Property

    Public Property SuppliedDepValuesDM(I As Integer) As Double
        Get
            Return _SuppliedDepValuesDM(I)
        End Get
        Set(value As Double)
            _SuppliedDepValuesDM(I) = value
        End Set
    End Property

    Public Property PredictedDepValuesAF As Double()
        Get
            Return _PredictedDepValuesAF
        End Get
        Set(value As Double())
            _PredictedDepValuesAF = value
        End Set
    End Property

    Public Property PredictedDepValuesAF(I As Integer) As Double
        Get
            Return _PredictedDepValuesAF(I)
        End Get
        Set(value As Double)
            _PredictedDepValuesAF(I) = value
        End Set
    End Property

    Public Property PredictedDepValuesDM As Double()
        Get
            Return _PredictedDepValuesDM
        End Get
        Set(value As Double())
            _PredictedDepValuesDM = value
        End Set
    End Property

    Public Property PredictedDepValuesDM(I As Integer) As Double
        Get
            Return _PredictedDepValuesDM(I)
        End Get
        Set(value As Double)
            _PredictedDepValuesDM(I) = value
        End Set
    End Property

    Public Property PredMinusSuppDepValuesAF As Double()
        Get
            Return _PredMinusSuppDepValuesAF
        End Get
        Set(value As Double())
            _PredMinusSuppDepValuesAF = value
        End Set
    End Property

    Public Property PredMinusSuppDepValuesAF(I As Integer) As Double
        Get
            Return _PredMinusSuppDepValuesAF(I)
        End Get
        Set(value As Double)
            _PredMinusSuppDepValuesAF(I) = value
        End Set
    End Property

    Public Property PredMinusSuppDepValuesDM As Double()
        Get
            Return _PredMinusSuppDepValuesDM
        End Get
        Set(value As Double())
            _PredMinusSuppDepValuesDM = value
        End Set
    End Property

    Public Property PredMinusSuppDepValuesDM(I As Integer) As Double
        Get
            Return _PredMinusSuppDepValuesDM(I)
        End Get
        Set(value As Double)
            _PredMinusSuppDepValuesDM(I) = value
        End Set
    End Property

    Public Property PredOverSuppDepValuesDM As Double()
        Get
            Return _PredOverSuppDepValuesDM
        End Get
        Set(value As Double())
            _PredOverSuppDepValuesDM = value
        End Set
    End Property

    Public Property PredOverSuppDepValuesDM(I As Integer) As Double
        Get
            Return _PredOverSuppDepValuesDM(I)
        End Get
        Set(value As Double)
            _PredOverSuppDepValuesDM(I) = value
        End Set
    End Property

#Region "Sub to build vector of dependent values for regression"

    Public Sub BuildDependentVector()

        ' This sub assumes that you've already checked that Feeds, DependentVar, and IndependentVars
        ' are not null, nor empty.

        ' (It is called from the sub defining the object.)

        ' This sub creates the vector defining the values of the
        ' dependent variable for regression analysis.

        ' Create the array of values for the dependent variable.

        Dim I As Integer
        For I = 0 To Feeds.Count - 1
            ' CallByName reads, at run time, the property named in DependentVar. The name must
            ' match a readable property of clsFeed, and its value must convert to Double, or an
            ' exception is raised. DependentValues must already have Feeds.Count slots.
            DependentValues(I) = CallByName(Feeds.Item(I), DependentVar, CallType.Get)
        Next I

        ' Convert the array to the vector DependentVector:

        DependentVector = LinearAlgebra.Vector(Of Double).Build.DenseOfArray(DependentValues)

    End Sub ' BuildDependentVector

    Public Sub BuildDependentVector(SelectedFds() As Boolean)

        ' This sub assumes that you've already checked that Feeds, DependentVar, and IndependentVars
        ' are not null, nor empty.

        ' (It is called from the sub defining the object.)

        ' This variation assumes that you want to run the regression only
        ' on the subset of Feeds that are indicated in SelectedFds (that is,
        ' those for which the corresponding array value equals True).

        ' This sub creates the vector defining the selected values of the
        ' dependent variable for regression analysis.

        ' Create the array of values for the dependent variable. 
        ' Excludes values that are excluded.

        Dim I As Integer
        Dim K As Integer = -1

        For I = 0 To SelectedFds.Count - 1
            If SelectedFds(I) Then
                K = K + 1
                ' K packs the selected feeds into consecutive slots, so DependentValues needs
                ' SelectedFeedsCount slots. Slot K pairs with row K of the matrix.
                DependentValues(K) = CallByName(Feeds.Item(I), DependentVar, CallType.Get)
            End If
        Next I

        ' Convert the array to the vector DependentVector:

        DependentVector = LinearAlgebra.Vector(Of Double).Build.DenseOfArray(DependentValues)

    End Sub ' BuildDependentVector(...)

#End Region

#Region "Sub to build matrix of independent variables for regression"

    Public Sub BuildIndependentMatrix()

        ' This sub assumes that you've already checked that Feeds, DependentVar, and IndependentVars
        ' are not null, nor empty.

        ' (It is called from the sub defining the object.)

        ' This sub creates the matrix defining the values for the independent variables for regression.
        ' It assumes that the size of the array has been defined already.

        Dim I As Integer
        Dim J As Integer = 0
        For I = 0 To Feeds.Count - 1
            J = 0
            ' Column 0 is always 1 so the fit includes an intercept. Parameters(0) is that
            ' intercept, and Parameters(J) pairs with the J-th name in IndependentVars, in list
            ' order.
            IndependentValues(I, J) = 1
            For Each IndependVar In IndependentVars
                J = J + 1
                IndependentValues(I, J) = CallByName(Feeds.Item(I), IndependVar, CallType.Get)
            Next IndependVar
        Next I

        ' Convert the array to a matrix:

        IndependentMatrix = LinearAlgebra.Matrix(Of Double).Build.DenseOfArray(IndependentValues)

    End Sub ' BuildIndependentMatrix

    Public Sub BuildIndependentMatrix(SelectedFds() As Boolean)

        ' This sub assumes that you've already checked that Feeds, DependentVar, and IndependentVars
        ' are not null, nor empty.

        ' (It is called from the sub defining the object.)

        ' This variation assumes that you want to run the regression only
        ' on the subset of Feeds that are indicated in SelectedFds (that is,
        ' those for which the corresponding array value equals True).

        ' This sub creates the matrix defining the values for the selected independent 
        ' variables for regression.
        ' It assumes that the size of the array has been defined already.

        Dim I As Integer
        Dim J As Integer = 0
        Dim K As Integer = -1
        For I = 0 To SelectedFds.Count - 1
            If SelectedFds(I) Then
                ' K advances exactly as in BuildDependentVector(SelectedFds), so each matrix row
                ' lines up with its dependent value.
                K = K + 1
                J = 0
                IndependentValues(K, J) = 1
                For Each Nutrient In IndependentVars
                    J = J + 1
                    IndependentValues(K, J) = CallByName(Feeds.Item(I), Nutrient, CallType.Get)
                Next Nutrient
            End If
        Next I

        ' Convert the array to a matrix:

        IndependentMatrix = LinearAlgebra.Matrix(Of Double).Build.DenseOfArray(IndependentValues)

    End Sub ' BuildIndependentMatrix

#End Region

#Region "Sub to run the multiple regression using normal equations"

    ''' <summary>
    ''' On failure Parameters is left as it was, Nothing on a fresh object. Test RegressionFailed
    ''' before using it.
    ''' </summary>
    Public Sub RunMultipleRegression()

        ' This sub assumes that the matrix and vector have already been constructed,
        ' for all Feeds, unless SelectedFds has been defined and only has True for
        ' a subset of them.

        ' This sub defines the parameters for the regression results, using the normal equations:

        Try
            Parameters = MultipleRegression.NormalEquations(IndependentMatrix, DependentVector)
        Catch ex As Exception
            Dim Msg As String

            Msg = RM.GetString("An error occurred while running the Feed Pricing analysis.") &
                vbCrLf & vbCrLf & RM.GetString("The error occurred in the RunMultipleRegression procedure.") &
                vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message

            ' NormalEquations needs X-transpose-X to be positive definite. A nutrient with the
            ' same value for every feed makes its column a multiple of the intercept column, which
            ' breaks that. The test matches on message text, so a differently worded exception
            ' shows no hint.
            If ex.Message.Contains("positive definite") Then
                Msg = Msg & vbCrLf & vbCrLf & RM.GetString("This exception can be caused if all values for a variable are the same; for example, if all values are 0.")
            End If
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Analyzing Feed Pricing"))
            RegressionFailed = True
        End Try

    End Sub ' RunMultipleRegression

#End Region

#Region "Subs to Build Predicted Values"

    Public Sub BuildPredictedValues()

        ' This sub builds the vector containing the values for the dependent variable
        ' as predicted by the regression.

        Dim I As Integer
        Dim J As Integer
        Dim Val As Double = 0.0R
        Dim Msg As String = ""
        Try
            For I = 0 To Feeds.Count - 1
                J = 0
                ' Start from the intercept, then add each coefficient times the nutrient read in
                ' the same order as when the matrix was built. If the order differed, coefficients
                ' would multiply the wrong nutrients.
                Val = Parameters(0)
                For Each IndependVar In IndependentVars
                    J = J + 1
                    Val = Val + Parameters(J) * CallByName(Feeds.Item(I), IndependVar, CallType.Get)
                Next IndependVar
                PredictedDepValues(I) = Val
            Next I

            PredictedDepVector = LinearAlgebra.Vector(Of Double).Build.DenseOfArray(PredictedDepValues)
        Catch ex As Exception
            Msg = RM.GetString("An error occurred while running the Feed Pricing regression.") &
                vbCrLf & vbCrLf & RM.GetString("The error occurred in the BuildPredictedValues procedure.") &
                vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Performing Regression"))
            RegressionFailed = True
        End Try

    End Sub

    Public Sub BuildPredictedValues(SelectedFds() As Boolean)

        ' This variation of the sub assumes you only want to consider the feeds for
        ' which SelectedFds is True.
        ' This sub builds the vector containing the values for the dependent variable
        ' as predicted by the regression.

        Dim I As Integer
        Dim J As Integer
        Dim K As Integer = -1
        Dim Val As Double = 0.0R
        Dim Msg As String = ""

        Try
            ' The loop runs over Feeds.Count while reading SelectedFds(I), so SelectedFds must be
            ' at least as long as Feeds.
            For I = 0 To Feeds.Count - 1
                If SelectedFds(I) = True Then
                    K = K + 1
                    J = 0
                    Val = Parameters(0)
                    For Each IndependVar In IndependentVars
                        J = J + 1
                        Val = Val + Parameters(J) * CallByName(Feeds.Item(I), IndependVar, CallType.Get)
                    Next IndependVar
                    PredictedDepValues(K) = Val
                End If
            Next I

            PredictedDepVector = LinearAlgebra.Vector(Of Double).Build.DenseOfArray(PredictedDepValues)
        Catch ex As Exception
            Msg = RM.GetString("An error occurred while running the Feed Pricing regression.") &
                vbCrLf & vbCrLf & RM.GetString("The error occurred in the BuildPredictedValues procedure.") &
                vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Performing Regression"))
            RegressionFailed = True
        End Try

    End Sub

#End Region

#Region "Sub to Build Other Values"

    Public Sub BuildOtherValues()

        Dim I As Integer

        ' Build Other Variables used in the analysis and reporting of results (not used in the matrix/vector calculations).

        For I = 0 To Feeds.Count - 1
            _SuppliedDepValuesDM(I) = DependentValues(I)
            ' The dependent values are treated as dry-matter prices and DM as a percentage, so
            ' as-fed is the DM price times DM / 100. For example, a DM price of 250 with DM of 88
            ' gives 250 * 88 / 100 = 220 as fed.
            _SuppliedDepValuesAF(I) = DependentValues(I) * Feeds.Item(I).DM / 100.0R
            _PredictedDepValuesDM(I) = PredictedDepValues(I)
            _PredictedDepValuesAF(I) = PredictedDepValues(I) * Feeds.Item(I).DM / 100.0R
            _PredMinusSuppDepValuesDM(I) = _PredictedDepValuesDM(I) - _SuppliedDepValuesDM(I)
            _PredMinusSuppDepValuesAF(I) = _PredictedDepValuesAF(I) - _SuppliedDepValuesAF(I)
            ' A supplied price of zero or below cannot give a meaningful ratio, so the ratio is
            ' reported as 0 for it.
            If _SuppliedDepValuesDM(I) <= 0.0R Then
                _PredOverSuppDepValuesDM(I) = 0.0R
            Else
                ' Predicted as a percentage of supplied: predicted 230 against supplied 200 gives
                ' 115.
                _PredOverSuppDepValuesDM(I) = _PredictedDepValuesDM(I) / _SuppliedDepValuesDM(I) * 100.0R
            End If
            ' Calculate min and max of POverSDM:
            If PredOverSuppDepValuesDM(I) > POverSMaxDM Then
                POverSMaxDM = PredOverSuppDepValuesDM(I)
            End If
            If PredOverSuppDepValuesDM(I) < POverSMinDM Then
                POverSMinDM = PredOverSuppDepValuesDM(I)
            End If
        Next I


    End Sub

    Public Sub BuildOtherValues(SelectedFds() As Boolean)

        ' This variation of the sub assumes you only want to consider the feeds for
        ' which SelectedFds is True.

        Dim I As Integer
        Dim K As Integer = -1

        ' Build Other Variables used in the analysis and reporting of results (not used in the matrix/vector calculations).

        For I = 0 To Feeds.Count - 1
            If SelectedFds(I) = True Then
                K = K + 1
                _SuppliedDepValuesDM(I) = DependentValues(K)
                _SuppliedDepValuesAF(I) = DependentValues(K) * Feeds.Item(I).DM / 100.0R
                _PredictedDepValuesDM(I) = PredictedDepValues(K)
                _PredictedDepValuesAF(I) = PredictedDepValues(K) * Feeds.Item(I).DM / 100.0R
                _PredMinusSuppDepValuesDM(I) = _PredictedDepValuesDM(I) - _SuppliedDepValuesDM(I)
                _PredMinusSuppDepValuesAF(I) = _PredictedDepValuesAF(I) - _SuppliedDepValuesAF(I)
                If _SuppliedDepValuesDM(I) <= 0.0R Then
                    _PredOverSuppDepValuesDM(I) = 0.0R
                Else
                    _PredOverSuppDepValuesDM(I) = _PredictedDepValuesDM(I) / _SuppliedDepValuesDM(I) * 100.0R
                End If
                ' Calculate min and max of POverSDM:
                If PredOverSuppDepValuesDM(I) > POverSMaxDM Then
                    POverSMaxDM = PredOverSuppDepValuesDM(I)
                End If
                If PredOverSuppDepValuesDM(I) < POverSMinDM Then
                    POverSMinDM = PredOverSuppDepValuesDM(I)
                End If
            Else
            End If
        Next I

    End Sub

#End Region

#Region "Function to Calculate Coefficient of Determination"


    ''' <summary>
    ''' On unequal lengths or a library exception this returns 0 and sets RegressionFailed. Callers
    ''' must test the flag, since 0 can also be a genuine result. The other statistic helpers below
    ''' follow the same rule.
    ''' </summary>
    Private Function GetCoeffOfDetermination(Predicted() As Double, Actual() As Double) As Double
        Dim Result As Double
        If Predicted.Count = Actual.Count Then
            Try
                Result = GoodnessOfFit.CoefficientOfDetermination(Predicted, Actual)
            Catch ex As Exception
                Dim Msg As String
                Msg = RM.GetString("An error occurred while calculating the Coefficient of Determination for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the Coefficient of Determination"))
                RegressionFailed = True
                Result = 0.0R
            End Try
        Else
            Dim Msg As String
            Msg = RM.GetString("An error occurred while calculating the Coefficient of Determination for the Feed Pricing regression.") &
                vbCrLf & vbCrLf & RM.GetString("The Predicted and Actual arrays must be of the same length.") &
                vbCrLf & vbCrLf & RM.GetString("Please try again.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the Coefficient of Determination"))
            RegressionFailed = True
            Result = 0.0R
        End If


        Return Result

    End Function

#End Region

#Region "Function to Calculate Standard Error"

    Private Function GetStandardError(Predicted() As Double, Actual() As Double, DegreesOfFreedom As Integer) As Double
        Dim Result As Double
        If Predicted.Count = Actual.Count Then
            Try
                Result = GoodnessOfFit.StandardError(Predicted, Actual, DegreesOfFreedom)
            Catch ex As Exception
                Dim Msg As String
                Msg = RM.GetString("An error occurred while calculating the Standard Error for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the Standard Error"))
                RegressionFailed = True
                Result = 0.0R
            End Try
        Else
            Dim Msg As String
            Msg = RM.GetString("An error occurred while calculating the Standard Error for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The Predicted and Actual arrays must be of the same length.") &
                    vbCrLf & vbCrLf & RM.GetString("Please try again.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the Standard Error"))
            RegressionFailed = True
            Result = 0.0R
        End If


        Return Result

    End Function

#End Region

#Region "Function to Calculate R Squared"

    Private Function GetRSquared(Predicted() As Double, Actual() As Double) As Double
        Dim Result As Double
        If Predicted.Count = Actual.Count Then
            Try
                Result = GoodnessOfFit.RSquared(Predicted, Actual)
            Catch ex As Exception
                Dim Msg As String
                Msg = RM.GetString("An error occurred while calculating R-Squared for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating R-Squared"))
                RegressionFailed = True
                Result = 0.0R
            End Try
        Else
            Dim Msg As String
            Msg = RM.GetString("An error occurred while calculating R-Squared for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The Predicted and Actual arrays must be of the same length.") &
                    vbCrLf & vbCrLf & RM.GetString("Please try again.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating R-Squared"))
            RegressionFailed = True
            Result = 0.0R
        End If

        Return Result

    End Function

#End Region

#Region "Function to Calculate R"

    Private Function GetR(Predicted() As Double, Actual() As Double) As Double
        Dim Result As Double
        If Predicted.Count = Actual.Count Then
            Try
                Result = GoodnessOfFit.R(Predicted, Actual)
            Catch ex As Exception
                Dim Msg As String
                Msg = RM.GetString("An error occurred while calculating the R value for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the R value"))
                RegressionFailed = True
                Result = 0.0R
            End Try
        Else
            Dim Msg As String
            Msg = RM.GetString("An error occurred while calculating the R value for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The Predicted and Actual arrays must be of the same length.") &
                    vbCrLf & vbCrLf & RM.GetString("Please try again.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the R value"))
            RegressionFailed = True
            Result = 0.0R
        End If

        Return Result

    End Function

#End Region

#Region "Function to Calculate Population Standard Error"

    Private Function GetPopulationStandardError(Predicted() As Double, Actual() As Double) As Double
        Dim Result As Double
        If Predicted.Count = Actual.Count Then
            Try
                Result = GoodnessOfFit.PopulationStandardError(Predicted, Actual)
            Catch ex As Exception
                Dim Msg As String
                Msg = RM.GetString("An error occurred while calculating the Population Standard Error for the Feed Pricing regression.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the Population Standard Error"))
                RegressionFailed = True
                Result = 0.0R
            End Try
        Else
            Dim Msg As String
            Msg = RM.GetString("An error occurred while calculating the Population Standard Error for the Feed Pricing regression.") &
                vbCrLf & vbCrLf & RM.GetString("The Predicted and Actual arrays must be of the same length.") &
                vbCrLf & vbCrLf & RM.GetString("Please try again.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Error Calculating the Population Standard Error"))
            RegressionFailed = True
            Result = 0.0R
        End If

        Return Result

    End Function

#End Region

    ''' <summary>
    ''' The parameter hides the SelectedFeeds field, so this counts the array passed in, not the
    ''' field.
    ''' </summary>
    Private Sub GetSelectedFeedsCount(SelectedFeeds() As Boolean)

        Dim Cnt As Integer = 0

        For Each SltdFd In SelectedFeeds
            If SltdFd Then
                Cnt += 1
            End If
        Next SltdFd

        SelectedFeedsCount = Cnt

    End Sub

#Region "Constructor for setup"

    ''' <summary>
    ''' Runs no analysis. The placeholder arrays hold two elements each, and the result arrays stay
    ''' Nothing. The indexed result properties throw until an analysis constructor has filled them.
    ''' </summary>
    Public Sub New()

        ' Dimension the arrays of values.

        ReDim DependentValues(1)
        ReDim IndependentValues(1, 1)
        ReDim SelectedFeeds(1)

        ReDim PredictedDepValues(1)

        Feeds = New List(Of clsFeed)()
        DependentVar = ""
        IndependentVars = New List(Of String)()

    End Sub

#End Region

#Region "Constructor For Regression Analysis - all feeds"

    Public Sub New(Fds As List(Of clsFeed), DependVar As String, IndependVars As List(Of String))

        ' Dimension the arrays of values.

        ReDim DependentValues(1)
        ReDim IndependentValues(1, 1)
        ReDim SelectedFeeds(1)

        ReDim PredictedDepValues(1)

        Dim Msg As String = ""

        ' Insure that something has been selected, both for dependent and
        ' independent variables, and that there is at least one feed
        ' that is selected.

        ' (There must be at least as many feeds as nutrients, or else
        ' all degrees of freedom would be used in the analysis.)

        If IndependVars.Count <= 0 Then
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                    VbNewLine & RM.GetString("There are no Nutrients selected for Analysis.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            RegressionFailed = True
        ElseIf Fds.Count <= 0 Then
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                    VbNewLine & RM.GetString("There are no Feeds selected for analysis.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            RegressionFailed = True
        ElseIf Len(DependVar) = 0 Then      ' Len returns the length of the string
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                        VbNewLine & RM.GetString("There is no Dependent Variable provided for the Analysis.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            RegressionFailed = True
        Else
            ' The solve needs at least as many rows as columns, that is nutrients plus the
            ' intercept. With 3 nutrients at least 4 feeds are needed. Here every feed in Fds
            ' counts.
            If Fds.Count < IndependVars.Count + 1 Then
                Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                       VbNewLine & RM.GetString("There must be at least one more Feed than the number of Nutrients selected.") & VbNewLine &
                       VbNewLine & RM.GetString("Please add Feeds or remove Nutrients and try again.") & VbNewLine
                MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
                RegressionFailed = True
                ' Leaving here skips the assignments below, so Feeds, DependentVar and
                ' IndependentVars stay unassigned.
                Exit Sub
            End If

            ' W ehave something, at least one feed, and more feeds than nutrients, so we can run the analysis:

            Try

                ' A new list is made so that adding or removing items in the caller's list does
                ' not change the rows analysed.
                Feeds = New List(Of clsFeed)(Fds)
                DependentVar = DependVar
                IndependentVars = New List(Of String)(IndependVars)
                ' Reset only once validation has passed. Each step below can set the flag again,
                ' so the flag is checked after every step that can fail.
                RegressionFailed = False

                ' Dimension arrays for values in analysis:

                ReDim DependentValues(Fds.Count - 1)
                ' The upper bound IndependentVars.Count gives one column per nutrient plus column
                ' 0, which holds the constant 1 for the intercept. With 3 nutrients each row has 4
                ' columns, indexes 0 to 3.
                ReDim IndependentValues(Fds.Count - 1, IndependentVars.Count - 1 + 1)
                ReDim PredictedDepValues(Fds.Count - 1)

                ReDim _SuppliedDepValuesAF(Fds.Count - 1)
                ReDim _SuppliedDepValuesDM(Fds.Count - 1)
                ReDim _PredictedDepValuesAF(Fds.Count - 1)
                ReDim _PredictedDepValuesDM(Fds.Count - 1)
                ReDim _PredMinusSuppDepValuesAF(Fds.Count - 1)
                ReDim _PredMinusSuppDepValuesDM(Fds.Count - 1)
                ReDim _PredOverSuppDepValuesDM(Fds.Count - 1)

                ' Every feed is used in this constructor, so the selected count equals the full
                ' count.
                SelectedFeedsCount = Fds.Count
                Observations = SelectedFeedsCount

                BuildDependentVector()
                BuildIndependentMatrix()
                RunMultipleRegression()
                ' Every later step reads Parameters, which is not set when the solve failed.
                If RegressionFailed Then
                    Exit Sub
                End If
                BuildPredictedValues()
                If RegressionFailed Then
                    Exit Sub
                End If
                BuildOtherValues()
                ' The library divides the squared residuals by the observations less this: the fitted
                ' parameters, intercept included. An exact fit, as many feeds as parameters, keeps one.
                Dim DegreesOfFreedom As Integer = Math.Min(Parameters.Count, DependentValues.Count - 1)
                ' Both arrays hold only the rows used in the fit, so their lengths always match
                ' the check inside the helpers.
                CoefOfDetermination = GetCoeffOfDetermination(PredictedDepValues, DependentValues)
                If RegressionFailed Then
                    Exit Sub
                End If
                StandardError = GetStandardError(PredictedDepValues, DependentValues, DegreesOfFreedom)
                If RegressionFailed Then
                    Exit Sub
                End If
                PopulationStdError = GetPopulationStandardError(PredictedDepValues, DependentValues)
                If RegressionFailed Then
                    Exit Sub
                End If
                ' RSquared from the library is the square of the correlation R computed below.
                ' CoefOfDetermination is 1 minus the residual over the total sum of squares. Both
                ' values are kept.
                RSquared = GetRSquared(PredictedDepValues, DependentValues)
                If RegressionFailed Then
                    Exit Sub
                End If
                R = GetR(PredictedDepValues, DependentValues)


            Catch ex As Exception

                Msg = RM.GetString("An error occurred running the Feed Pricing analysis.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Running Feed Pricing Analysis"))
                RegressionFailed = True


            End Try


        End If


    End Sub

#End Region

#Region "Constructor For Regression Analysis - only selected Feeds"

    Public Sub New(Fds As List(Of clsFeed), DependVar As String, IndependVars As List(Of String),
                   SelectedFds As Boolean())

        ' Dimension the arrays of values.

        ReDim DependentValues(1)
        ReDim IndependentValues(1, 1)
        ReDim SelectedFeeds(1)

        ReDim PredictedDepValues(1)

        Dim Msg As String = ""

        ' Counted before validation, so Observations holds the number of selected feeds even when
        ' the analysis is refused. SelectedFds must have one entry per feed in Fds. The builders
        ' walk SelectedFds by index into Feeds, and Feeds by index into SelectedFds.
        GetSelectedFeedsCount(SelectedFds)
        Observations = SelectedFeedsCount

        ' Insure that something has been selected, both for dependent and
        ' independent variables, and that there is at least one feed
        ' that is selected.

        ' (There must be at least as many feeds as nutrients, or else
        ' all degrees of freedom would be used in the analysis.)

        If IndependVars.Count <= 0 Then
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                     VbNewLine & RM.GetString("There are no Nutrients selected for Analysis.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            RegressionFailed = True
        ElseIf SelectedFeedsCount <= 0 Then
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                    VbNewLine & RM.GetString("There are no Feeds selected for analysis.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            RegressionFailed = True
        ElseIf Len(DependVar) = 0 Then      ' Len returns the length of the string
            Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                    VbNewLine & RM.GetString("There is no Dependent Variable provided for the Analysis.")
            MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
            RegressionFailed = True
        Else
            ' Same rule as for all feeds, but only feeds marked True in SelectedFds count as rows.
            If SelectedFeedsCount < IndependVars.Count + 1 Then
                Msg = RM.GetString("The Feed Pricing analysis cannot be run.") & VbNewLine &
                       VbNewLine & RM.GetString("There must be at least one more Feed than the number of Nutrients selected.") & VbNewLine &
                       VbNewLine & RM.GetString("Please add Feeds or remove Nutrients and try again.") & VbNewLine
                MsgBox(Msg, vbOKOnly, RM.GetString("Cannot Run Feed Pricing Analysis"))
                RegressionFailed = True
                Exit Sub
            End If

            ' W ehave something, at least one feed, and more feeds than nutrients, so we can run the analysis:

            Try

                Feeds = New List(Of clsFeed)(Fds)
                DependentVar = DependVar
                IndependentVars = New List(Of String)(IndependVars)
                RegressionFailed = False

                ' Dimension arrays for values in analysis:

                ReDim SelectedFeeds(SelectedFeedsCount - 1)
                ' This makes SelectedFeeds refer to the caller's array itself, replacing the array
                ' just dimensioned. Later changes the caller makes to that array show through
                ' here.
                SelectedFeeds = SelectedFds
                ReDim DependentValues(SelectedFeedsCount - 1)
                ReDim IndependentValues(SelectedFeedsCount - 1, IndependentVars.Count - 1 + 1)
                ReDim PredictedDepValues(SelectedFeedsCount - 1)

                ' The reporting arrays cover all of Fds, not only the selected feeds; see
                ' BuildOtherValues(SelectedFds).
                ReDim _SuppliedDepValuesAF(Fds.Count - 1)
                ReDim _SuppliedDepValuesDM(Fds.Count - 1)
                ReDim _PredictedDepValuesAF(Fds.Count - 1)
                ReDim _PredictedDepValuesDM(Fds.Count - 1)
                ReDim _PredMinusSuppDepValuesAF(Fds.Count - 1)
                ReDim _PredMinusSuppDepValuesDM(Fds.Count - 1)
                ReDim _PredOverSuppDepValuesDM(Fds.Count - 1)

                BuildDependentVector(SelectedFds)
                BuildIndependentMatrix(SelectedFds)
                RunMultipleRegression()
                If RegressionFailed Then
                    Exit Sub
                End If
                BuildPredictedValues(SelectedFds)
                If RegressionFailed Then
                    Exit Sub
                End If
                BuildOtherValues(SelectedFds)
                ' The library divides the squared residuals by the observations less this: the fitted
                ' parameters, intercept included. An exact fit, as many feeds as parameters, keeps one.
                Dim DegreesOfFreedom As Integer = Math.Min(Parameters.Count, DependentValues.Count - 1)
                CoefOfDetermination = GetCoeffOfDetermination(PredictedDepValues, DependentValues)
                If RegressionFailed Then
                    Exit Sub
                End If
                StandardError = GetStandardError(PredictedDepValues, DependentValues, DegreesOfFreedom)
                If RegressionFailed Then
                    Exit Sub
                End If
                PopulationStdError = GetPopulationStandardError(PredictedDepValues, DependentValues)
                If RegressionFailed Then
                    Exit Sub
                End If
                RSquared = GetRSquared(PredictedDepValues, DependentValues)
                If RegressionFailed Then
                    Exit Sub
                End If
                R = GetR(PredictedDepValues, DependentValues)


            Catch ex As Exception

                Msg = RM.GetString("An error occurred running the Feed Pricing analysis.") &
                    vbCrLf & vbCrLf & RM.GetString("The exception was:") & vbCrLf & vbCrLf & ex.Message
                MsgBox(Msg, vbOKOnly, RM.GetString("Error Running Feed Pricing Analysis"))
                RegressionFailed = True


            End Try


        End If


    End Sub

#End Region

End Class
