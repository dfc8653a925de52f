' Rescales a series relative to its smallest value and defines record types for problem data and
' report text. ProblemData allocates its arrays in two stages, base arrays from a count and
' derived arrays from N and ColumnCount, and can produce an independent copy through Clone.
' ReportBuffers holds captions, counters and text arrays plus an array of ProblemData items, all
' sized together by Allocate.
Imports System.Math

Module SeriesScaling
    ''' <summary>
    ''' Uses elements 1 to N of Y; element 0 is ignored.
    ''' </summary>
    Friend Sub ScaleByMinimum(ByVal N As Integer, ByRef Y() As Double, ByRef Highs() As Double, ByRef SumHigh As Double)
        Dim I As Integer, YMin As Double
        Dim K As Integer
        ' YMin starts at the key-141 constant and is lowered to the smallest Y, so a starting
        ' value below every Y remains the divisor.
        YMin = ConstantTable2.ConstantKeyValue(141)
        For I = 1 To N
            YMin = Min(YMin, Y(I))
        Next I
        ' Preserve keeps old contents, but elements 1 to N are overwritten and anything above N is
        ' dropped; with N = 0 only element 0 is left and SumHigh stays at the key-5 constant.
        ReDim Preserve Highs(N)
        SumHigh = ConstantTable2.ConstantKeyValue(5)
        For K = 1 To N
            ' For example Y = {2, 4, 6} with a larger starting value gives YMin = 2, Highs = {1,
            ' 2, 3}, and SumHigh gains 6.
            Highs(K) = Y(K) / YMin
            SumHigh = SumHigh + Highs(K)
        Next K

    End Sub

    Friend Structure ProblemData
        Implements ICloneable
        Public Size As Integer
        Public ColumnCount As Integer
        Public Labels() As String
        Public Names() As String
        Public Level As Integer
        Public Depth As Integer
        Public Indices() As Integer
        Public N As Integer
        Public Values() As Double
        Public Total As Double
        Public Weights() As Double
        Public Errors() As Double
        Public Mean As Double
        Public Variances() As Double
        Public Variance As Double
        Public Title As String
        Public Keys() As String
        Public Aliases() As String
        Public Ranks() As Integer
        Public Orders() As Integer
        Public Code As Integer
        Public Groups() As Integer
        Public IsValid As Boolean
        Public Counts() As Integer
        Public Matrix(,) As Double
        Public Scores() As Double
        Public Version As Integer

        ''' <summary>
        ''' Each base array gets upper bound Count, that is Count + 1 slots from 0, and the counters
        ''' N, Total and Mean are reset; the other fields keep their values.
        ''' </summary>
        Public Sub Initialize(ByVal Count As Integer)
            Size = Count
            ColumnCount = Count
            ReDim Labels(Count)
            ReDim Names(Count)
            ReDim Indices(Count)
            ReDim Values(Count)
            ReDim Weights(Count)
            ReDim Errors(Count)
            ReDim Variances(Count)
            N = 0
            Total = ConstantTable2.ConstantKeyValue(5)
            Mean = ConstantTable2.ConstantKeyValue(5)
        End Sub

        ''' <summary>
        ''' Sizes come from N and ColumnCount as they stand, so N must be set before this call;
        ''' right after Initialize, N is 0 and the N-based arrays hold one slot, while Matrix is N
        ''' by ColumnCount.
        ''' </summary>
        Public Sub InitializeDerived()
            ReDim Keys(N)
            ReDim Aliases(N)
            ReDim Orders(N)
            ReDim Ranks(ColumnCount)
            ReDim Counts(N)
            ReDim Matrix(N, ColumnCount)
            ReDim Scores(N)
        End Sub

        ''' <summary>
        ''' Copies scalar fields by value and gives each non-Nothing array its own copy, so changing
        ''' elements in the clone does not touch the source; arrays that are Nothing stay Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim cln As ProblemData
            cln.Size = Size
            cln.ColumnCount = ColumnCount
            If Labels IsNot Nothing Then
                cln.Labels = CType(Labels.Clone(), String())
            End If
            If Names IsNot Nothing Then
                cln.Names = CType(Names.Clone(), String())
            End If
            cln.Level = Level
            cln.Depth = Depth
            If Indices IsNot Nothing Then
                cln.Indices = CType(Indices.Clone(), Integer())
            End If
            cln.N = N
            If Values IsNot Nothing Then
                cln.Values = CType(Values.Clone(), Double())
            End If
            cln.Total = Total
            If Weights IsNot Nothing Then
                cln.Weights = CType(Weights.Clone(), Double())
            End If
            If Errors IsNot Nothing Then
                cln.Errors = CType(Errors.Clone(), Double())
            End If
            cln.Mean = Mean
            If Variances IsNot Nothing Then
                cln.Variances = CType(Variances.Clone(), Double())
            End If
            cln.Variance = Variance
            If Keys IsNot Nothing Then
                cln.Keys = CType(Keys.Clone(), String())
            End If
            If Aliases IsNot Nothing Then
                cln.Aliases = CType(Aliases.Clone(), String())
            End If
            If Ranks IsNot Nothing Then
                cln.Ranks = CType(Ranks.Clone(), Integer())
            End If
            If Orders IsNot Nothing Then
                cln.Orders = CType(Orders.Clone(), Integer())
            End If
            cln.Code = Code
            If Groups IsNot Nothing Then
                cln.Groups = CType(Groups.Clone(), Integer())
            End If
            cln.IsValid = IsValid
            If Counts IsNot Nothing Then
                cln.Counts = CType(Counts.Clone(), Integer())
            End If
            If Matrix IsNot Nothing Then
                ' Array.Clone keeps both dimensions of the matrix, so the copy has the same
                ' bounds.
                cln.Matrix = CType(Matrix.Clone(), Double(,))
            End If
            If Scores IsNot Nothing Then
                cln.Scores = CType(Scores.Clone(), Double())
            End If
            cln.Version = Version
            ' The result is returned boxed as Object, so callers must convert it back to
            ' ProblemData.
            Return cln
        End Function
    End Structure

    Friend Structure ReportBuffers
        Public N As Integer
        Public Index As Integer
        Public Ordinal As Integer
        Public Slot As Integer
        Public Revision As Integer
        Public Status As Integer
        Public Caption As String
        Public Start As Integer
        Public [End] As Integer
        Public [Step] As Integer
        Public Extent As Integer
        Public Gap As Integer
        Public Phase As Integer
        Public Cycle As Integer
        Public Span As Integer
        Public Shift As Integer
        Public Padding As Integer
        Public Capacity As Integer
        Public Level As Integer
        Public Limit As Integer
        Public Samples() As Double
        Public Headers() As String
        Public Footers() As String
        Public Notes() As String
        Public Tags() As String
        Public Remarks() As String
        Public Details() As String
        Public Lines() As String
        Public Items() As ProblemData
        Public Label As String
        Public Titles() As String
        Public Comments() As String

        ''' <summary>
        ''' Capacity becomes the upper bound of each array sized here, giving Capacity + 1 slots
        ''' from 0.
        ''' </summary>
        Public Sub Allocate(ByVal Count As Integer)
            Capacity = Count
            ReDim Samples(Capacity)
            ReDim Headers(Capacity)
            ReDim Footers(Capacity)
            ReDim Notes(Capacity)
            ReDim Tags(Capacity)
            ReDim Remarks(Capacity)
            ReDim Details(Capacity)
            ReDim Lines(Capacity)
            ' Each new ProblemData item starts with all its arrays Nothing and needs Initialize
            ' before they are used.
            ReDim Items(Capacity)
        End Sub
    End Structure
End Module
