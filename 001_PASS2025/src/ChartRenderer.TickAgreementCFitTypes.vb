Partial Module ChartRenderer


#Region "TickInfoStructure2"
    ''' <summary>
    ''' Stores information about the location of a graph's ticks.
    ''' </summary>
    <Serializable()>
    Public Structure TickInfoStructure2 : Implements ICloneable
        ''' <summary>
        ''' Points to the minor ticks along the X and Y axes.
        ''' </summary>
        Public MinorPositions() As System.Drawing.Point

        ''' <summary>
        ''' Points to the major ticks along the X and Y axes.
        ''' </summary>
        Public MajorPositions() As System.Drawing.Point

        ''' <summary>
        ''' Copies the information in this structure to another structure.
        ''' </summary>
        ''' <returns>Returns the Object type so that it can be cast to the data type.</returns>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' Temp starts with both arrays set to Nothing, so a Nothing array in the source stays
            ' Nothing in the clone.
            Dim Temp As TickInfoStructure2
            Dim R As Integer
            Dim CMax As Integer
            Dim I As Integer
            Dim J As Integer
            If MinorPositions IsNot Nothing Then
                ' GetUpperBound(0) returns -1 for an empty array. ReDim then creates an empty copy
                ' and the loop does not run, so empty stays empty rather than becoming Nothing.
                CMax = MinorPositions.GetUpperBound(0)
                ReDim Temp.MinorPositions(CMax)
                ' Point is a structure, so copying element by element gives the clone its own
                ' array. Changing a tick position in one copy does not affect the other.
                For I = 0 To CMax
                    Temp.MinorPositions(I) = MinorPositions(I)
                Next I
            End If
            If MajorPositions IsNot Nothing Then
                R = MajorPositions.GetUpperBound(0)
                ReDim Temp.MajorPositions(R)
                For J = 0 To R
                    Temp.MajorPositions(J) = MajorPositions(J)
                Next J
            End If
            Clone = Temp
        End Function

    End Structure
#End Region




#Region "AgreementType"
    ''' <summary>
    ''' Stores information for statistics about equivalence or agreement.
    ''' </summary>
    <Serializable()>
    Public Structure AgreementType : Implements ICloneable
        ''' <summary>
        ''' Specifies the confidence interval for the differences
        ''' </summary>
        Public CIAlpha As Double

        ''' <summary>
        ''' Specifies whether or not the PLoc, N, and DiffSD values are entered.
        ''' </summary>
        Public DataFlag As Integer

        ''' <summary>
        ''' Returns the mean of the differences
        ''' </summary>
        Public DiffMean As Double

        ''' <summary>
        ''' Returns the lower confidence limit for the mean of the differences
        ''' </summary>
        Public DiffMeanLCL As Double

        ''' <summary>
        ''' Returns the upper confidence limit for the mean of the differences
        ''' </summary>
        Public DiffMeanUCL As Double

        ''' <summary>
        ''' Returns the standard deviation of the differences
        ''' </summary>
        Public DiffSD As Double

        ''' <summary>
        ''' Returns the lower limit for the differences
        ''' </summary>
        Public LowLimit As Double

        ''' <summary>
        ''' Returns the lower confidence limit for the lower limit
        ''' </summary>
        Public LowLimitLCL As Double

        ''' <summary>
        ''' Returns the upper confidence limit for the lower limit
        ''' </summary>
        Public LowLimitUCL As Double

        ''' <summary>
        ''' Returns the lower and upper multiplier for capture the Percent of the individual
        ''' difference distribution
        ''' </summary>
        Public LmtMultiplier As Double

        ''' <summary>
        ''' Returns the number of samples run
        ''' </summary>
        Public N As Double

        ''' <summary>
        ''' Returns the difference distribution furthest from the mean which the percent population limits
        ''' expand
        ''' </summary>
        Public SDLimit As Double

        ''' <summary>
        ''' Returns the value for the t distribution at CIAlpha
        ''' </summary>
        Public TMult As Double

        ''' <summary>
        ''' Returns the upper limit for the differences
        ''' </summary>
        Public UpLimit As Double

        ''' <summary>
        ''' Returns the lower confidence limit for the upper limit
        ''' </summary>
        Public UpLimitLCL As Double

        ''' <summary>
        ''' Returns the upper confidence limit for the upper limit
        ''' </summary>
        Public UpLimitUCL As Double


        ''' <summary>
        ''' Copies the information in this structure to another structure.
        ''' </summary>
        ''' <returns>Returns the Object type so that it can be cast to the data type.</returns>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' Every field here is a Double or an Integer, so a field-by-field copy shares nothing
            ' with the original. Temp starts zeroed, so a field added to the structure but not
            ' listed below comes back as 0 in the clone.
            Dim Temp As AgreementType
            With Me
                Temp.CIAlpha = .CIAlpha
                Temp.DataFlag = .DataFlag
                Temp.DiffMean = .DiffMean
                Temp.DiffMeanLCL = .DiffMeanLCL
                Temp.DiffMeanUCL = .DiffMeanUCL
                Temp.DiffSD = .DiffSD
                Temp.LowLimit = .LowLimit
                Temp.LowLimitLCL = .LowLimitLCL
                Temp.LowLimitUCL = .LowLimitUCL
                Temp.LmtMultiplier = .LmtMultiplier
                Temp.N = .N
                Temp.SDLimit = .SDLimit
                Temp.TMult = .TMult
                Temp.UpLimit = .UpLimit
                Temp.UpLimitLCL = .UpLimitLCL
                Temp.UpLimitUCL = .UpLimitUCL
            End With
            ' Returned as Object for ICloneable, so callers cast the result back to AgreementType.
            Clone = Temp
        End Function

    End Structure
#End Region

#Region "CFit"

    ''' <summary>
    ''' Stores the type information for the Function procedure.
    ''' </summary>
    Partial Public Structure CFitType : Implements ICloneable

        ''' <summary>
        ''' Specifies the version of the PD file.  If version is 0, then the information is stored one way,
        ''' version 1 stores it a different way.
        ''' </summary>
        Public Version As Integer

        ''' <summary>
        ''' Stores the alpha value for a confidence level.
        ''' </summary>
        Public Alpha As Double

        ''' <summary>
        ''' Stores the names of the coefficients.
        ''' </summary>
        Public BetaName() As String

        ''' <summary>
        ''' Store the type correction.
        ''' </summary>
        Public Bias As Integer

        ''' <summary>
        ''' Stores the constraints on values.
        ''' </summary>
        Public Bound() As NLBoundType

        ''' <summary>
        ''' Stores the bootstrap information.
        ''' </summary>
        Public BT As BootType2

        ''' <summary>
        ''' A string representation of Alpha.
        ''' </summary>
        Public CLAlpha As String

        ''' <summary>
        ''' Stores the current correlations.
        ''' </summary>
        Public Corr(,) As Double

        ''' <summary>
        ''' Stores the current number of Double precision
        ''' </summary>
        Public Dbl As Integer

        Public FormError As String
        Public FormStr As String

        ''' <summary>
        ''' Stores the current format for the Constants.
        ''' </summary>
        Public FmtB As String

        ''' <summary>
        ''' Stores the current format for the probability.
        ''' </summary>
        Public FmtPr As String

        ''' <summary>
        ''' Stores the current format for the percent.
        ''' </summary>
        Public FmtPct As String

        ''' <summary>
        ''' Stores the current format for the output variable (Y).
        ''' </summary>
        Public FmtY As String

        ''' <summary>
        ''' Stores the current format for the input variable (X).
        ''' </summary>
        Public FmtX As String

        ''' <summary>
        ''' Stores the current format for the Sum of Squares.
        ''' </summary>
        Public FmtSS As String

        ''' <summary>
        ''' Stores the current format for the Lambda.
        ''' </summary>
        Public FmtLm As String

        ''' <summary>
        ''' Stores the current format for a Coefficient of Determination.
        ''' </summary>
        Public FmtSb As String

        ''' <summary>
        ''' Stores the current format for a multiple correlation.
        ''' </summary>
        Public FmtR2 As String

        ''' <summary>
        ''' Stores the current format for test statistics.
        ''' </summary>
        Public FmtTS As String

        ''' <summary>
        ''' Stores the current format for confidence intervals.
        ''' </summary>
        Public FmtCI As String

        ''' <summary>
        ''' Stores the coefficients of the orthogonal polynomial.
        ''' </summary>
        Public FBeta() As Double

        Public FPT As FnPlotParmsType

        Public FPTs As FnPlotParmsType

        ''' <summary>
        ''' Stores which variable is the functional variable, a value of 0 corresponds to no variable
        ''' selected, a value of 1 corresponds to X selected, and a value of 2 corresponds to Y selected.
        ''' If the variable is Y, then X is being used as a function of Y.
        ''' </summary>
        Public FVar As Integer

        ''' <summary>
        ''' Is the name of the functional variable.
        ''' </summary>
        Public FVarName As String

        ''' <summary>
        ''' Is the position of the functional variable.  Used for easier searching.
        ''' </summary>
        Public FVarP As Integer

        Public FuncName() As String
        Public FuncSym() As String
        Public FuncSym0() As String

        ''' <summary>
        ''' Specifies the type of regression to do. 6 is Simple Linear Regression, 7 is polynomial
        ''' regression of higher order than 1, and 8 is multiple regression. Default is 6.
        ''' </summary>
        Public GroupType As Integer

        ''' <summary>
        ''' Stores the number of rows in the Value Matrix.
        ''' </summary>
        Public GrpRows() As Integer

        ''' <summary>
        ''' Points to the values of the first group.
        ''' </summary>
        Public GrpCnt() As Double

        Public Grps() As String

        Public GrpLabel() As String

        ''' <summary>
        ''' Stores which variable is the grouping variable, a value of 0 corresponds to no variable
        ''' selected, a value of 1 correlates to X selected, and a value of 2 correlates to Y selected.
        ''' If the variable is Y, then X is being used as a function of Y.
        ''' </summary>
        Public GVar As Integer

        ''' <summary>
        ''' Stores the variable name of the grouping variable
        ''' </summary>
        Public GVarName As String

        ''' <summary>
        ''' The position of the grouping variable
        ''' </summary>
        Public GVarP As Integer

        ''' <summary>
        ''' Specifies the Dependent Variable
        ''' </summary>
        Public Id As Integer

        ''' <summary>
        ''' Stores the values that are needed for the nonlinear regression algorithm.
        ''' </summary>
        Public Iter() As IterationRecord

        ''' <summary>
        ''' Stores how many iterations were done for the nonlinear regresssion algorithm.
        ''' </summary>
        Public Iteration As Integer

        ''' <summary>
        ''' Stores the beginning coefficients
        ''' </summary>
        Public iP1 As Integer

        ''' <summary>
        ''' Stores the ending coefficients
        ''' </summary>
        Public iP2 As Integer

        ''' <summary>
        ''' Stores the Jacobian Matrix.
        ''' </summary>
        Public Jacobian() As Double

        ''' <summary>
        ''' Specifies the current algorithm constant.  Controls the behavior of the search algorithm.
        ''' Stores the value of fractional remaining error at which the algorithm stops searching for S.
        ''' </summary>
        Public Lambda As Double

        ''' <summary>
        ''' Specifies the amount to lower Lambda by during each iteration.  Controls the behavior of the 
        ''' search algorithm.
        ''' </summary>
        Public LambdaDecrease As Double

        ''' <summary>
        ''' Specifies the amount to raise the Lambda value each iteration.  Controls the behavior of the search
        ''' algorithm.
        ''' </summary>
        Public LambdaIncrease As Double

        ''' <summary>
        ''' Stores the lower Confidence Limit.
        ''' </summary>
        Public LCL As Double

        ''' <summary>
        ''' Stores the lower bound for nonlinear regression
        ''' </summary>
        Public LowerBound() As Double

        ''' <summary>
        ''' Stores the maximum number of betas.
        ''' </summary>
        Public MaxBetas As Integer

        ''' <summary>
        ''' Stores the maximum number of iterations for nonlinear regression.
        ''' </summary>
        Public MaxIters As Integer

        ''' <summary>
        ''' Specifies the maximum number of lines shown in Iterations.
        ''' </summary>
        Public MaxIterLines As Integer

        Public MCIters As Integer

        ''' <summary>
        ''' Stores for what values of Xs the Monte Carlo part is working.  
        ''' This is so that changing groups can flag for recalculation.
        ''' </summary>
        Public MCActive As Integer

        Public MCBB(,,) As Double
        Public MCBBC(,,) As Double
        Public MCCount As Double

        'A value of 0 no trouble, a value of 1 min of S and a lot of bumping into boundries, -2 S max and a lot of bumping
        'values less than 0 indicate an increasing number of iterations, value greater that 1 are trouble with the min
        Public MCTrouble As Double

        ''' <summary>
        ''' Stores for how many values of Xs the Monte Carlo part is working.
        ''' </summary>
        Public MCNXVals As Integer

        Public MCXVals() As Double
        Public MCXX(,) As Double
        Public MCXXC(,) As Double

        Public Mdl As String

        Public MdlHP As String

        Public MeanSS As Double

        Public ModelNo As Integer

        ''' <summary>
        ''' Stores the total Sum of Squares for the model
        ''' </summary>
        Public ModelSS As Double

        ''' <summary>
        ''' A printing matrix.
        ''' </summary>
        Public Mt As MatrixOps.MatPrintType

        ''' <summary>
        ''' Stores the number of variables in the calculation.
        ''' </summary>
        Public N As Integer

        ''' <summary>
        ''' Stores the number of failed tests.
        ''' </summary>
        Public NumEqTests As Integer

        ''' <summary>
        ''' Stores the number of values in the array to store percentiles.
        ''' </summary>
        Public NumPercentiles As Integer

        ''' <summary>
        ''' Specifies the number of points within the function.
        ''' </summary>
        Public NumTimes As Integer

        ''' <summary>
        ''' Stores the number of independent variables, rows in the Value Matrix.
        ''' </summary>
        Public NumXs As Integer

        ''' <summary>
        ''' Stores the number of XY values, rows in the Value Matrix.
        ''' </summary>
        Public numXys As Integer

        Public NashPhi As Double
        Public NGrps As Integer
        Public NumIterLines As Integer
        Public NumObs As Integer
        Public NumVars As Integer
        Public NXVals As Integer
        Public PrecDbl As Double
        Public PredVal() As Double
        Public Percentile() As Double

        ''' <summary>
        ''' Stores the multiple correlation (Used in ANOVA and R2).
        ''' </summary>
        Public R2 As Double

        Public ReportType As Integer

        ''' <summary>
        ''' Stores the Raw Numbers of the Residual Plot.
        ''' </summary>
        Public ResidRaw() As Double

        ''' <summary>
        ''' Stores the Single Residual Number.
        ''' </summary>
        Public ResidSng As Double

        ''' <summary>
        ''' Stores the Transformed Numbers of the Residual Plot.  It also contains the 0,1 values for the
        ''' probability plot transformed.  The first is the mean 0 and the second is the standard deviation 1.
        ''' </summary>
        Public ResidTran() As Double

        ''' <summary>
        ''' Is the Z value for the error...
        ''' </summary>
        Public ResidVal As Double

        ''' <summary>
        ''' Stores the maximum number of rows in the Raw Data Matrix.
        ''' </summary>
        Public Row As Integer

        ''' <summary>
        ''' Stores the number of rows in the Raw Data Matrix.
        ''' </summary>
        Public Row1 As Integer

        ''' <summary>
        ''' Stores the current sum of squares for the nonlinear regression.
        ''' </summary>
        Public S As Double

        ''' <summary>
        ''' If the function can not do it way then it will group the variables in groups and scale them.  It
        ''' scales them by dividing them by this ScaleFactor.  This factor is a power of ten so that when the
        ''' results are displayed it can be multiplied.
        ''' </summary>
        ''' <remarks>The power may also be negative, so it divides into a fraction.</remarks>
        Public ScaleFactor As Double

        ''' <summary>
        ''' Stores the section number.
        ''' </summary>
        Public SectionCount As Integer

        ''' <summary>
        ''' Stores the section Information.
        ''' </summary>
        Public SectionList() As SectionListType2

        ''' <summary>
        ''' Stores the Seed.  Seed tells the random number generator where to start in a list of numbers that it
        ''' should always have in the same order.
        ''' </summary>
        Public Seed As Integer

        ''' <summary>
        ''' Specifies whether or not the analysis of variance is shown.
        ''' </summary>
        Public ShowAOV As Integer

        ''' <summary>
        ''' Specifies whether or not the iteration statistics are shown during nonlinear regression.
        ''' </summary>
        Public ShowIters As Integer

        ''' <summary>
        ''' Specifies whether or not to show normality test.
        ''' </summary>
        Public ShowNormalityTest As Integer

        ''' <summary>
        ''' Specifies whether or not the percentiles are shown.
        ''' </summary>
        Public ShowPercentiles As Integer

        Public ShowIterSum As Integer

        ''' <summary>
        ''' Specifies whether or not to show the correlation coefficient matrix.
        ''' </summary>
        Public ShowCorrs As Integer

        ''' <summary>
        ''' Specifies whether or not to show the F-test.
        ''' </summary>
        Public ShowFTest As Integer

        Public ShowME As Integer

        Public ShowMLE As Integer

        ''' <summary>
        ''' Specifies whether or not to show the probability plot of the raw data.
        ''' </summary>
        Public ShowProbPlotRaw As Integer

        ''' <summary>
        ''' Specifies whether or not to show the probability plot of the transformed data.
        ''' </summary>
        Public ShowProbPlotTrans As Integer

        Public ShowRS As Integer
        ''' <summary>
        ''' Specifies whether or not to show the residual plot of the raw data.
        ''' </summary>
        Public ShowResidPlotRaw As Integer

        ''' <summary>
        ''' Specifies whether or not to show the residual plot of the transformed data.
        ''' </summary>
        Public ShowResidPlotTrans As Integer

        ''' <summary>
        ''' Specifies whether or not to show the cumulative frequency plot of the raw data.
        ''' </summary>
        Public ShowCumFuncPlotRaw As Integer

        ''' <summary>
        ''' Specifies whether or not the cumulative frequency plot of the transformed data should be shown.
        ''' </summary>
        Public ShowCumFuncPlotTrans As Integer

        ''' <summary>
        ''' Specifies whether or not to show the frequency plot of the raw data.
        ''' </summary>
        Public ShowFuncPlotRaw As Integer

        ''' <summary>
        ''' Specifies whether or not to show the frequency plot of the transformed data.
        ''' </summary>
        Public ShowFuncPlotTrans As Integer

        ''' <summary>
        ''' Specifies whether or not the predicted values are shown.
        ''' </summary>
        Public ShowPV As Integer

        ''' <summary>
        ''' Specifies whether or not the raw residuals are shown.
        ''' </summary>
        Public ShowResid As Integer

        ''' <summary>
        ''' Specifies whether or not to show the search that is being done in nonlinear regression.
        ''' </summary>
        Public ShowSearch As Integer

        ''' <summary>
        ''' Specifies whether or not to show the step that is being done in nonlinear regression.
        ''' </summary>
        Public ShowEstimation As Integer

        ''' <summary>
        ''' Specifies whether or not to show the estimation in high precision.
        ''' </summary>
        Public ShowHighPrecision As Integer

        Public SkipLineAfter As Integer

        ''' <summary>
        ''' Stores whether or not to store the predicted values.
        ''' </summary>
        Public StorePred As Integer

        ''' <summary>
        ''' Is used to determine when to store data.  A value of 0 means store predicted values, residuals, and
        ''' Confidence Intervals, 1 means store values.
        ''' </summary>
        Public StoreFlag As Integer

        ''' <summary>
        ''' Is a flag and when it is on it indicates that the predicted values are to be stored
        ''' </summary>
        Public StoreYhat As Integer

        ''' <summary>
        ''' Is a flag and tells when is on that the settings for the residuals to be stored.
        ''' </summary>
        Public StoreResid As Integer

        ''' <summary>
        ''' Is an integer and tells is the lower confidence interval is to be shown and how (graph, column).
        ''' </summary>
        Public StoreLCL As Integer

        ''' <summary>
        ''' Stores is the upper confidence interval is to be shown.
        ''' </summary>
        Public StoreUCL As Integer

        ''' <summary>
        ''' Stores the error on the predicted values.
        ''' </summary>
        Public SdErrYhat As Double

        Public SSCP() As Double

        ''' <summary>
        ''' Stores the standard error of the coefficients.
        ''' </summary>
        Public StdErr() As Double

        ''' <summary>
        ''' Stores the size of the step to take between calculations.
        ''' </summary>
        Public StepSize As Double

        ''' <summary>
        ''' Stores which values should be updated for coefficients that are being changed.
        ''' </summary>
        Public StoreCheck As Integer

        ''' <summary>
        ''' Is the Wilks probability for the Normality Test (Repetitive, uses less time to redo then to store)
        ''' </summary>
        Public SWilkProb As Double

        ''' <summary>
        ''' Stores the time for one analysis.
        ''' </summary>
        Public T As CFPeriodType

        ''' <summary>
        ''' Stores the initial time.
        ''' </summary>
        Public T0() As Double

        ''' <summary>
        ''' Stores the times at which a value was recorded
        ''' </summary>
        Public Time() As Double

        ''' <summary>
        ''' Stores the total sum of squares for the nonlinear regression.
        ''' </summary>
        Public TotalSS As Double

        ''' <summary>
        ''' Stores the names of the terms
        ''' </summary>
        Public TermName() As String

        Public U As CFUserType

        ''' <summary>
        ''' Stores the Upper Confidence Interval.
        ''' </summary>
        Public UCL As Double

        ''' <summary>
        ''' Stores the upper bound for the nonlinear regression.
        ''' </summary>
        Public UpperBound() As Double

        ''' <summary>
        ''' Stores whether to show the the label or the value (1 or 0).
        ''' </summary>
        Public ValueLabels As Integer

        ''' <summary>
        ''' Stores whether or not to show the Variable names.
        ''' </summary>
        Public VariableNames As Integer

        ''' <summary>
        ''' Stores which columns are either fixed X's, X's with error, or Y' with error.
        ''' </summary>
        Public Vt() As SpreadFormats.ValueType


        Public WmfName() As String

        Public XVals() As Double
        Public XVar As Integer
        Public YVar As Integer

        Public XPwr(,) As Double

        ''' <summary>
        ''' Stores the X Values for the given XY pair.
        ''' </summary>
        Public XRaw() As Double
        Public XTran() As Double

        ''' <summary>
        ''' Stores the current value for a predicted value.  (For a given X value)
        ''' </summary>
        Public Yhat0 As Double

        Public YRaw() As Double

        Public YTran() As Double


        ''' <summary>
        ''' Stores Sum of the squares of the deviations from the mean for Y for R2 and ANOVA calculations
        ''' </summary>
        Public YYHat As Double

    End Structure
#End Region

End Module
