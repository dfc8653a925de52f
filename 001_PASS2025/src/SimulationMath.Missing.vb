Option Strict Off
Option Explicit On

Partial Module SimulationMath

    Partial Public Structure SimParmsType
        ''' <summary>
        ''' P(i) is the flag of distribution parameter i (nonzero when a distribution refers to it):
        ''' the Used array under the name the simulation routines give it.
        ''' </summary>
        Public Property P As Integer()
            Get
                Return Used
            End Get
            Set(value As Integer())
                Used = value
            End Set
        End Property
    End Structure

    Partial Public Structure SimDataType
        ''' <summary>The parameter block (P.LenParms, P.P(i)) under its short name: Parameters.</summary>
        Public Property P As SimParmsType
            Get
                Return Parameters
            End Get
            Set(value As SimParmsType)
                Parameters = value
            End Set
        End Property

        ''' <summary>
        ''' The number of simulated trials, which the panel reader stores in SampleCount (the loops
        ''' run from 1 to N and report "trial t of N").
        ''' </summary>
        Public Property N As Integer
            Get
                Return SampleCount
            End Get
            Set(value As Integer)
                SampleCount = value
            End Set
        End Property
    End Structure

End Module
