' Runs one step of the likelihood search. It first forms the step direction as Vc times the
' gradient. It then tries parameter vectors with a step length halved on each retry until the
' likelihood stops falling below the best so far. After that it rebuilds the group matrices and
' range-checks the result. For Action > 0 it ends by storing a convergence measure from the
' gradient. ComputeResiduals gives each observation's response minus its fitted fixed-effect
' value.
Option Strict Off
Option Explicit On

Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math

Partial Module SearchSteps

    ''' <summary>
    ''' Action 0 makes a single try that uses the increment itself as the parameter vector. Any
    ''' other Action makes up to NumGReTries tries of P − l·TInc.
    ''' </summary>
    Public Sub RunLikelihoodSearch(ByRef ThisPtr As Integer, ByRef Action As Integer, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef Pnl As PanelFrm)

        Dim uL As Double, l As Double, TInc() As Double
        Dim NumNRetry As Integer, NIncCheck As Integer
        Dim NumTermPar As Integer = MxModel.NumPlist
        Dim i As Integer, i1 As Integer, LastP() As Double, P() As Double

        PrepareSearch(2, ThisPtr, MxModel, Pnl)
        P = New Double(NumTermPar) {}
        LastP = New Double(NumTermPar) {}
        For i = 1 To NumTermPar
            P(i) = MxModel.PList(i).Value
            LastP(i) = P(i)
        Next i

        With MxModel.Pool(ThisPtr).HyData 'get NR search parameters
            ' TInc is the direction Vc·Gradient, and each try scales it by the current step length
            ' l.
            MatrixOps.MultiplySparseVector(0, NumTermPar, NumTermPar, .Vc, .Gradient, TInc)
            MxModel.Pool(ThisPtr).TValues = New Double(NumTermPar) {}
            uL = 2.0
            ' l starts at twice Lambda because the loop halves it before the first try. With
            ' Lambda = 1 the tries use 1, 0.5, 0.25, and so on.
            l = MxModel.Nr.Lambda * uL

            Select Case True
                Case Action = 0
                    NIncCheck = 0
                Case Else
                    NIncCheck = 1
            End Select
            If NIncCheck = 0 Then
                NumNRetry = 1
            Else
                NumNRetry = MxModel.NumGReTries
            End If

            For i1 = 1 To NumNRetry
                l /= uL

                MxModel.Nr.SumLikeInc = 0
                MxModel.Nr.SumInc = 0
                MxModel.Nr.SumParms = 0
                Select Case Action
                    Case 0
                        For i = 1 To NumTermPar
                            LastP(i) = TInc(i)
                            MxModel.Nr.SumInc = MxModel.Nr.SumInc + Math.Abs(TInc(i))
                            MxModel.Nr.SumParms = MxModel.Nr.SumParms + Math.Abs(LastP(i))
                        Next i
                    Case Else
                        For i = 1 To NumTermPar
                            LastP(i) = P(i) - l * TInc(i)
                            MxModel.Nr.SumInc = MxModel.Nr.SumInc + Math.Abs(TInc(i))
                            MxModel.Nr.SumParms = MxModel.Nr.SumParms + Math.Abs(LastP(i))
                        Next i
                End Select
                TermTestBuilder.FindLike(ThisPtr, MxModel, LastP)
                ' A candidate is judged only when both the G and R checks succeed. Otherwise the
                ' loop moves on to a shorter step.
                If MxModel.Pool(ThisPtr).GOkay = 1 And MxModel.Pool(ThisPtr).ROKay = 1 Then
                    NormBlinc(ThisPtr, MxModel, Pnl)
                    Select Case True
                        ' A likelihood below BestLike, or a LikeTrouble flag, counts as a failed
                        ' try: the relative change is recorded and the loop retries. Anything else
                        ' is accepted as the new best and ends the retries.
                        Case MxModel.Nr.Likelihood < MxModel.Nr.BestLike Or MxModel.Pool(ThisPtr).LikeTrouble = 1
                            MxModel.Nr.SumLikeInc = 1.0 - Math.Abs(MxModel.Nr.LastLike / MxModel.Nr.Likelihood)
                            MxModel.Nr.Likelihood = MxModel.Pool(ThisPtr).Likelihood
                        Case Else
                            MxModel.Nr.BestLike = MxModel.Nr.Likelihood
                            MxModel.Nr.BestInd = ThisPtr
                            Exit For
                    End Select
                End If
            Next i1
            ' This runs whether or not a try was accepted, so after all retries fail the last
            ' attempted likelihood becomes LastLike.
            MxModel.Nr.LastLike = MxModel.Nr.Likelihood

            If MxModel.Pool(ThisPtr).LikeTrouble <> 0 Then Exit Sub
            MixedModelCalc.BuildGroupMatrices(ThisPtr, MxModel)
            MatrixHelpers.CheckRangeNR(ThisPtr, Action, MxModel, Pnl)

            If Action <= 0 Then Exit Sub

            With MxModel.Pool(ThisPtr).HyData
                ' When the Hessian is flagged singular, g·g replaces g'·Vc·g as the convergence
                ' measure.
                If .HessianSing <> 0 Then
                    MatrixOps.ComputeDotProduct(NumTermPar, .Gradient, .Gradient, .GHG)
                Else
                    MatrixOps.ComputeQuadraticForm(NumTermPar, .Gradient, .Vc, .GHG)
                End If

                .ConvHAbs = .GHG
                ' A zero likelihood uses the absolute measure, which avoids a division by zero.
                Select Case MxModel.Nr.Likelihood
                    Case 0
                        .ConvHRel = Math.Abs(.GHG)
                    Case Else
                        .ConvHRel = Math.Abs(.GHG / MxModel.Nr.Likelihood)
                End Select
            End With
        End With
    End Sub


    ''' <summary>
    ''' ErrorMatrix is reallocated with one used column. Row i holds Responses(i) minus the sum of
    ''' BetaValues(k)·FixedDesign(i, k). Example: betas (2, 3), design row (1, 4) and response 15
    ''' give 15 − 14 = 1.
    ''' </summary>
    Public Sub ComputeResiduals(ByRef MxGr As MixedModelTypes.MxM_PoolType, ByRef ZData As MixedModelTypes.MxM_SDataType)

        Dim zi As Integer, sum As Double, i1 As Integer, i2 As Integer, EP As Integer
        zi = ZData.ObservationCount

        EP = ZData.FixedCount
        ZData.ErrorMatrix = New Double(zi, 1) {}
        For i1 = 1 To zi
            sum = 0.0
            For i2 = 1 To EP
                sum = sum + MxGr.BetaValues(i2) * ZData.FixedDesign(i1, i2)
            Next i2

            ZData.ErrorMatrix(i1, 1) = ZData.Responses(i1) - sum
        Next i1
    End Sub
End Module
