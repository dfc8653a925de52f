Partial Module PassStructures

    Partial Public Structure RiskInputs
        ' The callers reach the numbered slots by their original names, which run in step with the declaration:
        ' Value1 .. Value9 are asjx .. askf, Flag1 is askg (the input mode), Value10 .. Value14 are askh .. askl.
        ' askh is the second group size (N = N1 + askh), so the files that call it N2 or E_R reach the same slot;
        ' RatioInputType is the input mode that other files store in askg.
        Public Property asjx As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property asjy As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property asjz As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property aska As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property askb As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property askc As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property askd As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property aske As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property askf As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property askg As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property askh As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property aski As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property askj As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property askk As Double
            Get
                Return Value13
            End Get
            Set(value As Double)
                Value13 = value
            End Set
        End Property

        Public Property askl As Double
            Get
                Return Value14
            End Get
            Set(value As Double)
                Value14 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property E_R As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property RatioInputType As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        ' Each remaining name is used by one family of procedures only (read in its LoadInputs, used by the
        ' power routine of the same file); every one is a plain number.
        Public PercentN1 As Double
        Public Result As Double
        Public ActualRatio As Double
        Public Ratio As Double
        Public Power As Double
        Public PercentInput As Double
        Public RatioResult As Double
        Public PowerValue As Double
        Public F As Double
        Public SampleRatio As Double
        Public PowerResult As Double
        Public PercentResult As Double
        Public MeanOne As Double
        Public ActualGroupOnePercent As Double
        Public PercentGroup1 As Double
        Public R0 As Double
        Public Mean2 As Double
        Public SizeRatio As Double
        Public TermB As Double
        Public ScaleA As Double
        Public OffsetC As Double
        Public ScaleB As Double
        Public SDOne As Double
        Public MeanTwo As Double
        Public SDTwo As Double
        Public RatioReciprocal As Double
        Public TermC As Double
        Public RINGGEAR_FORCE As Double
        Public R As Double
        Public Wa As Double
        Public Scale As Double
        Public TermTotal As Double
        Public Correlation As Double
        Public GroupOnePercent As Double
        Public E As Double
        Public EZ As Double
        Public Omega As Double
        Public LowerLimit As Double
        Public Offset As Double
        Public Rho As Double
        Public UpperLimit As Double
        Public RatioInput As Double
        Public TargetValue As Double
        Public Page As Double
        Public TargetPower As Double
        Public PowerTarget As Double
        Public PowerInput As Double
        Public TermA As Double
        Public Maxdif As Double
        Public E_delta As Double
        Public E_Rate As Double
        Public Target As Double
        Public AuxForce As Double
    End Structure

    Partial Public Structure AllocationResults
        ' The callers reach the numbered slots by their original names, which run in step with the declaration:
        ' Flag1 is asij (the input mode: which of the two values is entered and which derived), Value1 .. Value6
        ' are asik .. asip, Value7 .. Value9 are asiq .. asis, Value10 .. Value13 are asit .. asiw. asis is the
        ' second group size (N = N1 + asis), which the solver files call N2; they call the input mode Method or
        ' SpecificNIsD1.
        Public Property asij As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property asik As Double
            Get
                Return Value1
            End Get
            Set(value As Double)
                Value1 = value
            End Set
        End Property

        Public Property asil As Double
            Get
                Return Value2
            End Get
            Set(value As Double)
                Value2 = value
            End Set
        End Property

        Public Property asim As Double
            Get
                Return Value3
            End Get
            Set(value As Double)
                Value3 = value
            End Set
        End Property

        Public Property asin As Double
            Get
                Return Value4
            End Get
            Set(value As Double)
                Value4 = value
            End Set
        End Property

        Public Property asio As Double
            Get
                Return Value5
            End Get
            Set(value As Double)
                Value5 = value
            End Set
        End Property

        Public Property asip As Double
            Get
                Return Value6
            End Get
            Set(value As Double)
                Value6 = value
            End Set
        End Property

        Public Property asiq As Double
            Get
                Return Value7
            End Get
            Set(value As Double)
                Value7 = value
            End Set
        End Property

        Public Property asir As Double
            Get
                Return Value8
            End Get
            Set(value As Double)
                Value8 = value
            End Set
        End Property

        Public Property asis As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property asit As Double
            Get
                Return Value10
            End Get
            Set(value As Double)
                Value10 = value
            End Set
        End Property

        Public Property asiu As Double
            Get
                Return Value11
            End Get
            Set(value As Double)
                Value11 = value
            End Set
        End Property

        Public Property asiv As Double
            Get
                Return Value12
            End Get
            Set(value As Double)
                Value12 = value
            End Set
        End Property

        Public Property asiw As Double
            Get
                Return Value13
            End Get
            Set(value As Double)
                Value13 = value
            End Set
        End Property

        Public Property N2 As Double
            Get
                Return Value9
            End Get
            Set(value As Double)
                Value9 = value
            End Set
        End Property

        Public Property Method As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        Public Property SpecificNIsD1 As Integer
            Get
                Return Flag1
            End Get
            Set(value As Integer)
                Flag1 = value
            End Set
        End Property

        ' Each remaining name is used by one solver file only, read and used within it; all are numbers.
        Public Ratio As Double
        Public Power As Double
        Public Proportion As Double
        Public ActualPercentInGroup1 As Double
        Public Result As Double
        Public RatioOut As Double
        Public Percent1 As Double
        Public P2 As Double
        Public ValueRef As Double
        Public R As Double
        Public PercentInGroup1 As Double
        Public P21 As Double
        Public Value0 As Double
        Public PercentIn As Double
        Public P20 As Double
        Public PowerTarget As Double
        Public Target As Double
        Public Sigma As Double
    End Structure

End Module
