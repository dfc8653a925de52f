Partial Module SearchSteps

    ''' <summary>
    ''' Estimation passes of RunModelFit for pool ThisPtr. Stage 0 (starting values read from a file)
    ''' takes the covariance parameters from StartingValues(1..NumPlist), where given, and evaluates
    ''' them. Stage 1 evaluates the best starting values found by the search. Stage 2 evaluates the
    ''' final parameters and copies the fixed effects to Beta, their count to NX and the scaled
    ''' quadratic form to MSE. Each stage leaves X'V^-1 X, its inverse and the fixed effects in the
    ''' pool (FindLike).
    ''' </summary>
    Public Sub RunEstimationStage(ByRef Stage As Integer, ByRef ThisPtr As Integer, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef Pnl As PanelFrm)
        Dim i As Integer
        Dim values(MxModel.NumPlist) As Double
        For i = 1 To MxModel.NumPlist
            values(i) = MxModel.PList(i).Value
            If Stage = 0 AndAlso MxModel.StartingValues IsNot Nothing AndAlso i <= MxModel.StartingValues.GetUpperBound(0) Then
                values(i) = MxModel.StartingValues(i)
            End If
        Next i
        TermTestBuilder.FindLike(ThisPtr, MxModel, values)
        If MxModel.Pool(ThisPtr).LikeTrouble <> 0 Then
            MxModel.FormError = "The covariance parameters give no valid likelihood."
            Exit Sub
        End If
        If Stage = 2 Then
            With MxModel.Pool(ThisPtr)
                MxModel.Beta = CType(.BetaValues.Clone, Double())
                MxModel.NX = .NumB
                Dim residual As Double = .YvyValue
                For i = 1 To .NumB
                    residual -= .BetaValues(i) * .XvyVector(i)
                Next i
                MxModel.MSE = residual
            End With
        End If
    End Sub

    ''' <summary>
    ''' Readies pool ThisPtr for a Newton-Raphson step: the step length and retry count get their
    ''' defaults when unset, and the pool's derivatives are computed when it has none yet (ComputeLikelihoodDerivatives with
    ''' mode).
    ''' </summary>
    Public Sub PrepareSearch(ByVal mode As Integer, ByRef ThisPtr As Integer, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef Pnl As PanelFrm)
        If MxModel.Nr.Lambda = 0.0 Then MxModel.Nr.Lambda = 1.0
        If MxModel.NumGReTries < 1 Then MxModel.NumGReTries = 1
        With MxModel.Pool(ThisPtr).HyData
            If .Gradient Is Nothing OrElse .Vc Is Nothing OrElse .Gradient.GetUpperBound(0) < MxModel.NumPlist Then
                MatrixHelpers.ComputeLikelihoodDerivatives(ThisPtr, mode, MxModel, Pnl)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Takes the likelihood of an accepted trial for the search: Nr.Likelihood becomes the pool's
    ''' likelihood, and a value that is not a finite number marks the pool as in trouble.
    ''' </summary>
    Public Sub NormBlinc(ByRef ThisPtr As Integer, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef Pnl As PanelFrm)
        With MxModel.Pool(ThisPtr)
            If Double.IsNaN(.Likelihood) OrElse Double.IsInfinity(.Likelihood) Then .LikeTrouble = 1
            MxModel.Nr.Likelihood = .Likelihood
        End With
    End Sub

End Module
