Option Strict Off
Option Explicit On

Partial Friend Module SampleSizeCalc

    ''' <summary>
    ''' The power solver (ModelSolver3) reads the record under its original names. The obfuscated names
    ''' follow the declaration order in two runs: ydx .. yef are fields 7 .. 15 (Buffer4, Buffer5,
    ''' Buffer6, PowerSum, PowerProduct, Mean, Variance, Total, Buffer7) and yem .. yeu fields 23 .. 31
    ''' (Label, Buffer9, Ratio, Flag, IsSet, Rho, Status, ObsCount, Buffer8); the arrays also match
    ''' ModelSolver3.InitDetailArrays to AllocateArrays, which ReDims Buffer4 .. Buffer8 where the solver
    ''' ReDims ydx, ydy, ydz, yef and yeu. ydu, ydw, yev, yfa and yfb fall where the two runs disagree
    ''' and have fields of their own.
    ''' </summary>
    Partial Public Structure DetailState
        ' Per-test slots 0 .. 6: beta, numerator and denominator degrees of freedom, critical value,
        ' test statistic; yen the group sizes (1 .. yai).
        Public Property ydx As Double()
            Get
                Return Buffer4
            End Get
            Set(value As Double())
                Buffer4 = value
            End Set
        End Property

        Public Property ydy As Double()
            Get
                Return Buffer5
            End Get
            Set(value As Double())
                Buffer5 = value
            End Set
        End Property

        Public Property ydz As Double()
            Get
                Return Buffer6
            End Get
            Set(value As Double())
                Buffer6 = value
            End Set
        End Property

        Public Property yef As Double()
            Get
                Return Buffer7
            End Get
            Set(value As Double())
                Buffer7 = value
            End Set
        End Property

        Public Property yeu As Double()
            Get
                Return Buffer8
            End Get
            Set(value As Double())
                Buffer8 = value
            End Set
        End Property

        Public Property yen As Double()
            Get
                Return Buffer9
            End Get
            Set(value As Double())
                Buffer9 = value
            End Set
        End Property

        ' yec and yee come back from ChartCalculations.EstimateFitParameters; yed is built from them.
        Public Property yec As Double
            Get
                Return Mean
            End Get
            Set(value As Double)
                Mean = value
            End Set
        End Property

        Public Property yed As Double
            Get
                Return Variance
            End Get
            Set(value As Double)
                Variance = value
            End Set
        End Property

        Public Property yee As Double
            Get
                Return Total
            End Get
            Set(value As Double)
                Total = value
            End Set
        End Property

        ' Report title of the term (ModelSolver3.WriteReport): its name, which PanelGridOps builds in Label
        ' from the factor labels, and for a one-factor term (ObsCount = 1) its level count, which PanelGridOps
        ' builds as CellProduct.
        Public Property yem As String
            Get
                Return Label
            End Get
            Set(value As String)
                Label = value
            End Set
        End Property

        Public Property yeo As Double
            Get
                Return Ratio
            End Get
            Set(value As Double)
                Ratio = value
            End Set
        End Property

        Public Property yep As Integer
            Get
                Return Flag
            End Get
            Set(value As Integer)
                Flag = value
            End Set
        End Property

        Public Property CellProduct As Integer
            Get
                Return Flag
            End Get
            Set(value As Integer)
                Flag = value
            End Set
        End Property

        ' Error degrees of freedom, N minus the number of groups.
        Public Property yer As Double
            Get
                Return Rho
            End Get
            Set(value As Double)
                Rho = value
            End Set
        End Property

        Dim ydu As Double               ' A squared
        Dim ydw As Double               ' B squared
        Dim yev As Double               ' the error covariance's scalar (ycp.xya)
        Dim yfa As Double               ' trace of the error matrix times yer
        Dim yfb As Double               ' trace of the hypothesis matrix
    End Structure

End Module
