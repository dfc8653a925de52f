<Serializable()>
    Friend Structure ProbCalcType
        Public HelpId As Integer     'help display enum number
        Public DistName As String   'full name of distribution

        ''' <summary>
        ''' Counts are stored apart from their arrays, so set each one together with its array.
        ''' </summary>
        Public NumDistParms As Integer      'number of distribution parameters
        Public DistParmLabel() As String   'labels of distribution parameters
        Public DistParmValue() As String    'values of distribution parameters

        'regular distribution to probabilty and percentile

        Public NumRegInputs As Integer        'number of inputs to regular distribution functions
        Public RegInLabel() As String    'labels of inputs of regular distribution functions
        Public RegInValue() As String    'values of inputs of regular distribution functions

        Public NumRegOutputs As Integer       'number of outputs of regular distribution functions
        ''' <summary>
        ''' Outputs carry labels only; no value array is held for them.
        ''' </summary>
        Public RegOutLabel() As String   'labels of outputs of regular distribution functions

        'inverse distribution from probability and percentile

        Public NumInvInputs As Integer        'number of inputs to inverse distribution functions
        Public InvInLabel() As String    'labels of inputs of inverse distribution functions
        Public InvInValue() As String    'values of inputs of inverse distribution functions

        Public NumInvOutputs As Integer       'number of outputs of inverse distribution functions
        Public InvOutLabel() As String   'labels of outputs of inverse distribution functions
    End Structure
