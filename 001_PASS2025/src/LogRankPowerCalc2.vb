''' <summary>
''' Turns a significance level into a standard normal quantile from one fixed probability, and
''' declares two stage enumerations.
''' </summary>
Friend Module LogRankPowerCalc2


#Region "   SECTION 22.3.06"


    ''' <summary>
    ''' Returns its result through ByRef ZAlpha and only reads Alpha. Unlike the AltLogRankPowerCalc
    ''' version, it always inverts ConstantKeyValue(0) minus Alpha.
    ''' </summary>
    Private Sub ComputeCriticalZ(ByRef Alpha As Double, ByRef ZAlpha As Double)

        Dim Complement As Double = ConstantTable2.ConstantKeyValue(0) - Alpha
        ZAlpha = ApproximationMath.StandardNormalQuantile(Complement)

    End Sub
#End Region

#Region "   indices Chapter 22"

#Region "   SECTION 22.3.06"


    Private Enum TrialStage
        Start = 0
        Prepare = 1
        Compute = 2
        Finalize = 3
        Cleanup = 4
        Group = 6
        ''' <summary>
        ''' N1 and Report reuse the values of Prepare and Compute, so those numbers map back to more
        ''' than one name.
        ''' </summary>
        N1 = 1
        Report = 2
    End Enum

    Private Enum PowerStage
        Begin = 0
        Setup = 1
        Check = 3
        Clip = 4
        Limit = 5
        NA = 6
        N1 = 7
        Tail = 8
        Invert = 9
        Scale = 10
        Combine = 11
        Store = 15
        H1 = 16
        Round = 12
        Adjust = 13
        Normalize = 14
        Emit = 19
        Flush = 20
        Publish = 21
        Release = 22
        Complete = 23
        Finish = 24
    End Enum

#End Region

#End Region

End Module
