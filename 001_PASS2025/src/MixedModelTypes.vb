Imports PASS_2025.LinearModelTypes
Imports PASS_2025.MatrixOps

''' <summary>
''' Types declared in a Module are promoted to the enclosing namespace, so other code names them
''' directly as MxM_... without the module name. Every type here is a Structure, so assignment
''' copies the fields. Array fields in the copy still point at the same arrays, and the Clone
''' methods are what break that sharing. Every structure is also marked Serializable, so binary
''' serialization works only if each field type is serializable too, including the PassStructures,
''' MatrixOps and LinearModelTypes types used here.
''' </summary>
Module MixedModelTypes

    '==================================================================================================
    '   BEGIN:      Factor Types
    '   ----------------------------------------------------
    '   VarNo       1-16            Variables from Subject PLIST
    '               50-57           Random Factors
    '               200-207         Repeated Factors
    '==================================================================================================
    <Serializable()> Public Structure MxM_FactorType
        ''' <summary>
        ''' There is no Clone here. The structure holds only a String and Integers, so plain
        ''' assignment already gives an independent copy. Fields declared with Dim inside a
        ''' Structure are Public.
        ''' </summary>
        Dim VarName As String             '   Variable (Factor) Name, used only for output
        Dim VarNo As Integer
        Dim Type As Integer               'BG Factor type, 1=Group,2=Repeated,3=Fixed,4=continuous, 5-Pooled,6=Blocked
        Dim internalType As Integer       'AccumulateF uses type for varno >200.
    End Structure

    ''' <summary>
    ''' There is no Clone here. Assigning a term copies Name and NumVars but shares the Vars array,
    ''' so changing Vars(i) through one copy changes the other. NumVars is stored apart from Vars,
    ''' and nothing in this structure ties it to Vars.Length.
    ''' </summary>
    <Serializable()> Public Structure MxM_TermType
        Dim Name As String                '   Used to identify the Term
        Dim NumVars As Integer            '   Number of Factors that a Term has
        Dim Vars() As MxM_FactorType      '   List of the Variables in this Term
    End Structure

    ''' <summary>
    ''' There is no Clone here, so a copy shares the i and X arrays with the original. An i entry of
    ''' 0 marks a missing or inapplicable variable, so code reading it must treat 0 as absent rather
    ''' than as a level.
    ''' </summary>
    <Serializable()> Public Structure MxM_DataType
        Dim Row As Integer                        'Row Number of the original data record for vectors Y and X
        Dim Perm As Integer                       'Permutation Level assigned to the record
        Dim i() As Integer                        'Index for each variable (0 if missing or not applicable)
        Dim Tm As Double                          'Time for this observation
        Dim X() As Double                         'X Vector provided by Format Statement
    End Structure

    '==================================================================================================
    '   Model Description Language (MDL) Structure as indicated by the number of Vars and types
    '   Note that someday Levels might be added to the structure for level shifting.
    '==================================================================================================
    <Serializable()> Public Structure MxM_MDLType
        ''' <summary>
        ''' There is no Clone for this structure. Copying an MxM_MDLType shares the Terms array, and
        ''' GroupVar is copied by plain assignment, not through MxM_VarType.Clone.
        ''' </summary>
        Dim FormError As String                   'Error message resulting from parsing the MDL line
        Dim Intercept As Integer
        Dim GroupVar As MxM_VarType               'Must have at most one level
        Dim iStructure As Integer
        Dim MaxOrder As Integer                   'MaxOrder of terms
        Dim Mdl As String
        Dim NumTerms As Integer                   'Number of terms with repeated and random factors
        Dim OutModel As String
        Dim SubjectVar As Integer
        Dim Terms() As MxM_TermType
    End Structure

    ''' <summary>
    ''' Only Integers, a Double and a String, so assignment gives a full copy. Array.Clone of a
    ''' PList array therefore already yields independent entries.
    ''' </summary>
    <Serializable()> Public Structure MxM_IndexType
        Dim Component As Integer                  'Relative to what's in a Subject
        Dim CType_Renamed As Integer
        Dim FormR As Integer                      'Associated with a particular Formula
        Dim Guid1 As Integer                      'Row ID for Gr() matrix
        Dim Guid2 As Integer                      'Col ID for GR() matrix
        Dim grp As Integer                        'Index for G, V, S, Z, Y, X and U
        Dim Hetero As Integer                     'Used in Ri() and Zi()for Covariance
        Dim Name As String
        Dim Parm As Integer                       'Parameter with respect to the FormR. Index into GR.
        Dim Pattern As Integer                    'Used in Ri() and Zi()for Covariance
        Dim DiagType As Integer                     'Diag==1 not diagonal
        Dim Value As Double                       'Value of G and R matrices
    End Structure

    ''' <summary>
    ''' MxM_RepeatedType, MxM_GrType, MxM_GuidType and MxM_GMatrixType all copy their MxM_VarType
    ''' through this Clone. This is the single place that decides how Var is copied for all of them.
    ''' </summary>
    <Serializable()> Public Structure MxM_VarType
        Implements ICloneable
        Dim VariableId As Integer                 'Pointer to Factor in PLIST and Flist, etc.
        Dim IRawPos As Integer                    'Position of ith in SubVars
        Dim Level As Integer
        Dim NumLevels As Integer
        Dim Type As Integer                       '1=Subject,2=Repeated,3=Random,4=Fixed,5=Pooled,6=Block
        Dim Var As PassStructures.FactorType

        ''' <summary>
        ''' result starts with every field at its default (0, Nothing). A field added to this
        ''' structure and not assigned below is therefore dropped from the copy without any error.
        ''' The same holds for every Clone in this module, so each field list must be kept in step
        ''' with its declarations.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_VarType
            result.VariableId = VariableId
            result.IRawPos = IRawPos
            result.Level = Level
            result.NumLevels = NumLevels
            result.Type = Type
            ' Var is the only field copied through its own Clone, because the others are Integers
            ' and copy by value. How deep the copy of Var goes depends on
            ' PassStructures.FactorType.Clone.
            result.Var = CType(Var.Clone(), PassStructures.FactorType)
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure MxM_SubjectType
        ''' <summary>
        ''' There is no Clone here. A copy shares K, Kus, Perm, Tm and Tmi with the original, and
        ''' that includes the Block1, Block2 and Subject arrays held in MxM_Type.
        ''' </summary>
        Dim Block1 As Integer
        Dim Block2 As Integer
        Dim K() As Integer                        '(p,) Index from 1-p of all ni (Xi,yi,Zi) rows of data.
        Dim Kus() As Integer                      '(ui,) Index from 1-p for each distinct value of y column of this variable
        Dim N As Integer                          'Number of records for this subject
        Dim Perm() As Integer                     'Na(N) but only used within a subject
        Dim Tm() As Double
        Dim Tmi() As Integer                      'Save time or time index for positional correlation
    End Structure

    'Parameters for a Particular RanFrm and it's number of levels.  For rand(a + b), NGrps=# of variables == 2
    'There may be multiple permutations within the group.
    <Serializable()> Public Structure MxM_RpGrpType               'Each indiviudal group for Pattern or Variances or Covariances
        Implements ICloneable
        Dim RepeatedDimension As Integer
        Dim NDiag As Integer
        Dim Pattern As Integer
        Dim Hetero As Integer
        Dim NCorr As Integer
        Dim PListDiag() As Integer
        Dim PListCorr() As Integer
        Dim Diag() As Double
        Dim Corr() As Double
        Dim RepeatMatrix(,) As Double
        Dim VDetails(,) As MxM_ViiDetailType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_RpGrpType
            result.RepeatedDimension = RepeatedDimension
            result.Pattern = Pattern
            result.Hetero = Hetero
            result.NDiag = NDiag
            result.NCorr = NCorr
            ' Arrays are copied only when present. A Nothing array stays Nothing in the copy
            ' instead of throwing on .Clone().
            If PListDiag IsNot Nothing Then result.PListDiag = CType(PListDiag.Clone(), Integer())
            If PListCorr IsNot Nothing Then result.PListCorr = CType(PListCorr.Clone(), Integer())
            If Diag IsNot Nothing Then result.Diag = CType(Diag.Clone(), Double())
            If Corr IsNot Nothing Then result.Corr = CType(Corr.Clone(), Double())
            ' Double is a value type, so Clone on a Double(,) copies every element and gives an
            ' independent array of the same shape.
            If RepeatMatrix IsNot Nothing Then result.RepeatMatrix = CType(RepeatMatrix.Clone(), Double(,))
            If VDetails IsNot Nothing Then
                ' ReDim takes upper bounds, not lengths, because VB arrays start at 0. A 3 x 4
                ' VDetails gives upper = 2 and upper2 = 3, and ReDim (2, 3) rebuilds a 3 x 4
                ' array. An empty dimension gives -1, which ReDim accepts, so an empty source
                ' gives an empty copy rather than Nothing.
                Dim upper As Integer = VDetails.GetUpperBound(0)
                Dim upper2 As Integer = VDetails.GetUpperBound(1)
                ReDim result.VDetails(upper, upper2)
                For k As Integer = 0 To upper
                    For m As Integer = 0 To upper2
                        ' Each VDetails element is a structure with arrays of its own.
                        ' VDetails.Clone() alone would copy the elements but leave each Parm and
                        ' DerivativeMatrix shared with the source, so every element is cloned in
                        ' place instead.
                        result.VDetails(k, m) = CType(VDetails(k, m).Clone(), MxM_ViiDetailType)
                    Next
                Next
            End If
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure MxM_RepeatedType
        Implements ICloneable
        Dim Heterogeneous As Integer
        Dim Pattern As Integer
        Dim PatternName As String
        Dim GroupVar As MxM_VarType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_RepeatedType
            result.Heterogeneous = Heterogeneous
            result.Pattern = Pattern
            ' The PatternName reference is shared, but .NET strings are immutable, so sharing it
            ' cannot couple the two copies.
            result.PatternName = PatternName
            ' GroupVar is a structure, so it can never be Nothing and is cloned without a guard.
            ' Calling its Clone rather than assigning it sends Var through MxM_VarType.Clone.
            result.GroupVar = CType(GroupVar.Clone(), MxM_VarType)
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Both fields are arrays cloned only when present. A default MxM_PermType clones to one with
    ''' both fields Nothing.
    ''' </summary>
    <Serializable()> Public Structure MxM_PermType                 'Each subject may have different permutation (patterns)
        Implements ICloneable
        Dim PermutationGroups() As Integer        'Permutation Lvl based on levels of the variable(s) grouped by "()"
        Dim PermutationMatrix(,) As Double

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_PermType
            If PermutationGroups IsNot Nothing Then result.PermutationGroups = CType(PermutationGroups.Clone(), Integer())
            If PermutationMatrix IsNot Nothing Then result.PermutationMatrix = CType(PermutationMatrix.Clone(), Double(,))
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure MxM_RpType                  'Each repeated variable has a Group and Permutations
        Implements ICloneable
        Dim GroupCount As Integer
        Dim RepeatedGroups() As MxM_RpGrpType
        Dim RepeatedSpec As MxM_RepeatedType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_RpType
            result.GroupCount = GroupCount
            If RepeatedGroups IsNot Nothing Then
                Dim upper As Integer = RepeatedGroups.GetUpperBound(0)
                ReDim result.RepeatedGroups(upper)
                For k As Integer = 0 To upper
                    ' Each MxM_RpGrpType carries arrays, so the elements are cloned one by one
                    ' rather than copying the array in a single step. Each element clone then
                    ' reaches down into its VDetails.
                    result.RepeatedGroups(k) = CType(RepeatedGroups(k).Clone(), MxM_RpGrpType)
                Next
            End If
            ' RepeatedSpec is a structure and is never Nothing, so it is cloned without a guard.
            result.RepeatedSpec = CType(RepeatedSpec.Clone(), MxM_RepeatedType)
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' RowCount is copied as a plain number, and nothing here checks it against the lengths of
    ''' RowIndices or ZValues.
    ''' </summary>
    <Serializable()> Public Structure MxM_ZiRowType
        Implements ICloneable
        Dim GroupIndices() As Integer                     'Not Needed(MAX 5 Levels)
        Dim RowIndices() As Integer                       'Index for each variable (0 if missing or not applicable)
        Dim RowCount As Integer                           'Number of Variables in the Formula(s).  == mx.Factor.Terms(i).Num (Unless Constant = 0 for intercept term)
        Dim ZValues() As Double                           'Z Vector is contstructed from G and ni

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_ZiRowType
            If GroupIndices IsNot Nothing Then result.GroupIndices = CType(GroupIndices.Clone(), Integer())
            If RowIndices IsNot Nothing Then result.RowIndices = CType(RowIndices.Clone(), Integer())
            result.RowCount = RowCount
            If ZValues IsNot Nothing Then result.ZValues = CType(ZValues.Clone(), Double())
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' The per-subject data record. Its three nested structure arrays (RandomInfo, zi, ZrList) are
    ''' cloned element by element, which reaches down to every MxM_ZiRowType's own arrays.
    ''' </summary>
    <Serializable()> Public Structure MxM_SDataType
        Implements ICloneable
        Dim Subject As Integer                            'Subject Number IndexType in PLIST
        Dim RandomInfo() As MxM_ZiRowType
        Dim Row() As Integer                              'Row number of the original data(imx) for rows of Xi, Yi and R rows.
        'Could be used with Weights
        Dim ObservationCount As Integer                   'Number of (non-missing) rows for variables Y, X, and R
        Dim nz As Integer                                 'Number of Z variables (Grp + i + parameter)

        Dim FixedCount As Integer                         'Number of X variables (== Nb when todf is called)
        Dim FixedDesign(,) As Double
        Dim ContrastDesign(,) As Double                   'Xi*F
        Dim Responses() As Double
        Dim ErrorMatrix(,) As Double                      'Identity or Error Matrix
        Dim zi() As MxM_ZiRowType
        Dim ZrList() As MxM_ZrType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_SDataType
            result.Subject = Subject
            result.ObservationCount = ObservationCount
            result.nz = nz
            result.FixedCount = FixedCount
            If RandomInfo IsNot Nothing Then
                Dim upper As Integer = RandomInfo.GetUpperBound(0)
                ReDim result.RandomInfo(upper)
                For k As Integer = 0 To upper
                    result.RandomInfo(k) = CType(RandomInfo(k).Clone(), MxM_ZiRowType)
                Next
            End If
            If Row IsNot Nothing Then result.Row = CType(Row.Clone(), Integer())
            If FixedDesign IsNot Nothing Then result.FixedDesign = CType(FixedDesign.Clone(), Double(,))
            If ContrastDesign IsNot Nothing Then result.ContrastDesign = CType(ContrastDesign.Clone(), Double(,))
            If Responses IsNot Nothing Then result.Responses = CType(Responses.Clone(), Double())
            If ErrorMatrix IsNot Nothing Then result.ErrorMatrix = CType(ErrorMatrix.Clone(), Double(,))
            If zi IsNot Nothing Then
                Dim upper As Integer = zi.GetUpperBound(0)
                ReDim result.zi(upper)
                For k As Integer = 0 To upper
                    result.zi(k) = CType(zi(k).Clone(), MxM_ZiRowType)
                Next
            End If
            ' Each ZrList element holds an HRows array of MxM_ZiRowType, so this copy goes two
            ' levels deep: MxM_ZrType.Clone, then MxM_ZiRowType.Clone on each row.
            If ZrList IsNot Nothing Then
                Dim upper As Integer = ZrList.GetUpperBound(0)
                ReDim result.ZrList(upper)
                For k As Integer = 0 To upper
                    result.ZrList(k) = CType(ZrList(k).Clone(), MxM_ZrType)
                Next
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' HRows is noted as not saved, yet Clone copies it whenever it is present, so its size counts
    ''' toward the cost of cloning an MxM_SDataType.
    ''' </summary>
    <Serializable()> Public Structure MxM_ZrType          '(nzrs by p)
        Implements ICloneable
        Dim HRows() As MxM_ZiRowType                      'Not Saved, just used to construct Zrs

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_ZrType
            If HRows IsNot Nothing Then
                Dim upper As Integer = HRows.GetUpperBound(0)
                ReDim result.HRows(upper)
                For k As Integer = 0 To upper
                    result.HRows(k) = CType(HRows(k).Clone(), MxM_ZiRowType)
                Next
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Only Integers, so this Clone returns the same as plain assignment. GNonZeroData calls it for
    ''' each NonZero element.
    ''' </summary>
    <Serializable()> Public Structure MxM_GElementType
        Implements ICloneable
        Dim GUid As Integer                               'Id for the first variable ga+bb+cc+abc, then
        Dim GRow As Integer                               'Row of G Matrix
        Dim GCol As Integer                               'Col of G Matrix
        Dim GroupIndex As Integer

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_GElementType
            result.GUid = GUid
            result.GRow = GRow
            result.GCol = GCol
            result.GroupIndex = GroupIndex
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' One G-matrix group. How deep each GroupDesigns entry is copied depends on MatrixType.Clone
    ''' from MatrixOps. The other nested arrays are cloned element by element.
    ''' </summary>
    <Serializable()> Public Structure MxM_GrType
        Implements ICloneable
        Dim Grp() As MxM_G_GrpType
        Dim GroupDesigns() As MatrixType
        Dim GroupVar As MxM_VarType                       'Group Variable name and level
        Dim GuidList() As MxM_GuidType
        Dim GDimension As Integer
        Dim IStart As Integer
        Dim SampleSize As Integer
        Dim NumGrpLevels As Integer
        Dim NumGUDiag As Integer
        Dim NumGU As Integer
        Dim OffDiag As Integer
        Dim iStructure As Integer
        Dim MaxG As Integer
        Dim NonZeroStructure As GNonZeroData

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_GrType
            If GroupDesigns IsNot Nothing Then
                Dim upper As Integer = GroupDesigns.GetUpperBound(0)
                ReDim result.GroupDesigns(upper)
                For k As Integer = 0 To upper
                    result.GroupDesigns(k) = CType(GroupDesigns(k).Clone(), MatrixType)
                Next
            End If
            ' GroupVar and NonZeroStructure are structures and are never Nothing, so they are
            ' cloned without the guards used for the arrays.
            result.GroupVar = CType(GroupVar.Clone(), MxM_VarType)
            result.IStart = IStart
            If Grp IsNot Nothing Then
                Dim upper As Integer = Grp.GetUpperBound(0)
                ReDim result.Grp(upper)
                For k As Integer = 0 To upper
                    result.Grp(k) = CType(Grp(k).Clone(), MxM_G_GrpType)
                Next
            End If
            result.SampleSize = SampleSize
            result.NumGrpLevels = NumGrpLevels
            result.iStructure = iStructure
            result.MaxG = MaxG
            result.GDimension = GDimension
            result.NumGU = NumGU
            result.NumGUDiag = NumGUDiag
            result.OffDiag = OffDiag
            If GuidList IsNot Nothing Then
                Dim upper As Integer = GuidList.GetUpperBound(0)
                ReDim result.GuidList(upper)
                For k As Integer = 0 To upper
                    result.GuidList(k) = CType(GuidList(k).Clone(), MxM_GuidType)
                Next
            End If
            result.NonZeroStructure = CType(NonZeroStructure.Clone(), GNonZeroData)
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' ParmG and GMatrix are cloned only when present. GOkay and LogGDet are copied as they stand,
    ''' so a copied group keeps whatever validity flag and log determinant its source had.
    ''' </summary>
    <Serializable()> Public Structure MxM_G_GrpType
        Implements ICloneable
        Dim ParmG() As Double
        Dim GMatrix(,) As Double
        Dim GOkay As Integer
        Dim LogGDet As Double          'Log of the determinant of G(A)

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_G_GrpType
            If ParmG IsNot Nothing Then result.ParmG = CType(ParmG.Clone(), Double())
            If GMatrix IsNot Nothing Then result.GMatrix = CType(GMatrix.Clone(), Double(,))
            result.GOkay = GOkay
            result.LogGDet = LogGDet
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' NumNonZero is stored apart from the NonZero array. Clone copies the whole NonZero array,
    ''' including any slots beyond NumNonZero.
    ''' </summary>
    <Serializable()> Public Structure GNonZeroData
        Implements ICloneable

        Dim MaxNZ As Integer                              'Number of non-zero elements in each ZTG matrix row for grp
        Dim NumNonZero As Integer
        Dim NonZero() As MxM_GElementType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As GNonZeroData
            result.MaxNZ = MaxNZ
            result.NumNonZero = NumNonZero
            If NonZero IsNot Nothing Then
                Dim upper As Integer = NonZero.GetUpperBound(0)
                ReDim result.NonZero(upper)
                For k As Integer = 0 To upper
                    result.NonZero(k) = CType(NonZero(k).Clone(), MxM_GElementType)
                Next
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Terms2 holds MxM_GMatrixType elements, and each of those holds an array of MxM_VarType.
    ''' Cloning a GuidType therefore copies three levels: GuidType, then GMatrixType, then VarType.
    ''' </summary>
    <Serializable()> Public Structure MxM_GuidType
        Implements ICloneable
        Dim GroupVar As MxM_VarType                       'Group Variable name and level
        Dim Name As String
        Dim NumTrms As Integer                            'Number of Uids for variable number
        Dim Terms2() As MxM_GMatrixType

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_GuidType
            result.GroupVar = CType(GroupVar.Clone(), MxM_VarType)
            result.Name = Name
            result.NumTrms = NumTrms
            If Terms2 IsNot Nothing Then
                Dim upper As Integer = Terms2.GetUpperBound(0)
                ReDim result.Terms2(upper)
                For k As Integer = 0 To upper
                    result.Terms2(k) = CType(Terms2(k).Clone(), MxM_GMatrixType)
                Next
            End If
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure MxM_GMatrixType
        Implements ICloneable
        Dim GUid As Integer                               'Id for the first variable ga+bb+cc+abc, then
        Dim NumVars As Integer                            'Number of Variables in the Uid Term 1-4
        Dim Var() As MxM_VarType                          'Variables in the Term refer to S.Parm & Var Lvl

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_GMatrixType
            result.GUid = GUid
            result.NumVars = NumVars
            If Var IsNot Nothing Then
                Dim upper As Integer = Var.GetUpperBound(0)
                ReDim result.Var(upper)
                For k As Integer = 0 To upper
                    result.Var(k) = CType(Var(k).Clone(), MxM_VarType)
                Next
            End If
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Parm elements hold only Doubles and an Integer, so their Clone equals assignment. The loop
    ''' still gives the copy its own Parm array.
    ''' </summary>
    <Serializable()> Public Structure MxM_ViiDetailType   '(ni x ni) Identity matrix of order ni
        Implements ICloneable
        Dim Formula As Integer                            'Formula for the vii structure
        Dim Parm() As MxM_DerivViiType                    'Parameters from Var.Lvl() for NOT CORRELATED(Formula MxM_forminv)
        Dim DerivativeMatrix(,) As Double                 '(ni x ni) D Matrix

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_ViiDetailType
            result.Formula = Formula
            If Parm IsNot Nothing Then
                Dim upper As Integer = Parm.GetUpperBound(0)
                ReDim result.Parm(upper)
                For k As Integer = 0 To upper
                    result.Parm(k) = CType(Parm(k).Clone(), MxM_DerivViiType)
                Next
            End If
            If DerivativeMatrix IsNot Nothing Then result.DerivativeMatrix = CType(DerivativeMatrix.Clone(), Double(,))
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' VarianceInfo is noted as not needed, yet Clone copies it whenever it is present.
    ''' </summary>
    <Serializable()> Public Structure MxM_ViType
        Implements ICloneable
        Dim SubjectCount As Integer                       'Number of Vi Matrices in each pool
        Dim VarianceInfo(,) As Double                     'Do not need this

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_ViType
            result.SubjectCount = SubjectCount
            If VarianceInfo IsNot Nothing Then result.VarianceInfo = CType(VarianceInfo.Clone(), Double(,))
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' One pool holds a complete fitted state: derivative work, G groups, Hy data, R parameters,
    ''' permutations and the XVX/XVY cross products. Clone copies every field, so a copy can be
    ''' changed while its source stays as it was.
    ''' </summary>
    <Serializable()> Public Structure MxM_PoolType        'Contains all the data for 'NumClones' vectors of variance components.
        Implements ICloneable
        Dim Azero As Double
        Dim BetaValues() As Double                        'Array of (Nb,)
        Dim EveValue As Double
        Dim Derivative As MxM_DerivType                   'Derivative(R - 3 parameters, G - 30) and Preconditioned Ordinary Least Square Information
        Dim GroupList() As MxM_GrType
        Dim GOkay As Integer
        Dim HyData As MxM_SData2Type
        Dim LogVariance As Double
        Dim Likelihood As Double
        Dim LikeTrouble As Integer
        Dim NumRepeated As Integer
        Dim NumPerms As Integer
        Dim NumSubjectVis As Integer                      'Number of Subject-specific Covariance Parameters (VarCorr Rep + Pat)
        Dim NumB As Integer                               'Number of Vectors in the Pool Should be same for's Hy
        Dim ParmR() As MxM_RpType
        Dim Perm() As MxM_PermType                        'One for each Repeated Variable(s)
        Dim RDim As Integer
        Dim ROKay As Integer
        Dim RAllDiag As Integer
        Dim Sigma2 As Double
        Dim Subject() As MxM_ViType
        Dim TValues() As Double                           'Could be saved because of G Inv.
        Dim XvxMatrix(,) As Double                        'Upper triangle of (Nb,Nb) Array (X'*(R*)^-1*X)
        Dim XvX1(,) As Double                             'Inverse of XVX
        Dim XvyVector() As Double                         'Array (Nb,) cross product matrix of X and Y
        Dim YvyValue As Double

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_PoolType
            result.Azero = Azero
            If BetaValues IsNot Nothing Then result.BetaValues = CType(BetaValues.Clone(), Double())
            result.EveValue = EveValue
            ' Derivative and HyData are structures, so they are cloned without a guard. HyData is
            ' usually the largest single copy, since it brings along V, V1, V1X and the Pvec and
            ' Pmat work areas.
            result.Derivative = CType(Derivative.Clone(), MxM_DerivType)
            If GroupList IsNot Nothing Then
                Dim upper As Integer = GroupList.GetUpperBound(0)
                ReDim result.GroupList(upper)
                For k As Integer = 0 To upper
                    result.GroupList(k) = CType(GroupList(k).Clone(), MxM_GrType)
                Next
            End If
            result.GOkay = GOkay
            result.HyData = CType(HyData.Clone(), MxM_SData2Type)
            result.LogVariance = LogVariance
            result.Likelihood = Likelihood
            result.LikeTrouble = LikeTrouble
            result.NumRepeated = NumRepeated
            result.NumPerms = NumPerms
            result.NumSubjectVis = NumSubjectVis
            result.NumB = NumB
            If ParmR IsNot Nothing Then
                Dim upper As Integer = ParmR.GetUpperBound(0)
                ReDim result.ParmR(upper)
                For k As Integer = 0 To upper
                    result.ParmR(k) = CType(ParmR(k).Clone(), MxM_RpType)
                Next
            End If
            If Perm IsNot Nothing Then
                Dim upper As Integer = Perm.GetUpperBound(0)
                ReDim result.Perm(upper)
                For k As Integer = 0 To upper
                    result.Perm(k) = CType(Perm(k).Clone(), MxM_PermType)
                Next
            End If
            result.RDim = RDim
            result.ROKay = ROKay
            result.RAllDiag = RAllDiag
            result.Sigma2 = Sigma2
            If Subject IsNot Nothing Then
                Dim upper As Integer = Subject.GetUpperBound(0)
                ReDim result.Subject(upper)
                For k As Integer = 0 To upper
                    result.Subject(k) = CType(Subject(k).Clone(), MxM_ViType)
                Next
            End If
            If TValues IsNot Nothing Then result.TValues = CType(TValues.Clone(), Double())
            If XvxMatrix IsNot Nothing Then result.XvxMatrix = CType(XvxMatrix.Clone(), Double(,))
            If XvX1 IsNot Nothing Then result.XvX1 = CType(XvX1.Clone(), Double(,))
            If XvyVector IsNot Nothing Then result.XvyVector = CType(XvyVector.Clone(), Double())
            result.YvyValue = YvyValue
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' VarianceComponentsInverse is declared one-dimensional, and Clone copies it as a Double().
    ''' </summary>
    <Serializable()> Public Structure MxM_DerivType
        Implements ICloneable
        Dim Index As Integer
        Dim Prec As Double
        Dim Derivatives() As Double                       'Derivative Matrix ordered by parameter (r in R and g in G)
        Dim VarianceComponents() As Double                '(Nb,) Array of Precondition Vector for D
        Dim VarianceComponentsInverse() As Double         '(Nb,Nb+1) Array of Precondition Info
        Dim VarianceComponentsDeterminant As Double       '(Nb,Nb+1) Array of Precondition Info

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_DerivType
            result.Index = Index
            result.Prec = Prec
            If Derivatives IsNot Nothing Then result.Derivatives = CType(Derivatives.Clone(), Double())
            If VarianceComponents IsNot Nothing Then result.VarianceComponents = CType(VarianceComponents.Clone(), Double())
            If VarianceComponentsInverse IsNot Nothing Then result.VarianceComponentsInverse = CType(VarianceComponentsInverse.Clone(), Double())
            result.VarianceComponentsDeterminant = VarianceComponentsDeterminant
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure MxM_DerivViiType
        Implements ICloneable
        Dim Coef As Double                                'Coefficient from Formula
        Dim PListId As Integer                            'Positional id for the parameter
        Dim Power As Double                               'Variables for the parameter ^ power
        Dim Value As Double                               'Actual Value of parameter

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_DerivViiType
            result.Coef = Coef
            result.PListId = PListId
            result.Power = Power
            result.Value = Value
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' V, V1 and V1X are noted as not saved, but Clone copies them whenever they are not Nothing.
    ''' Their size therefore counts toward every clone of a pool.
    ''' </summary>
    <Serializable()> Public Structure MxM_SData2Type
        Implements ICloneable
        Dim ConvHAbs As Double
        Dim ConvHRel As Double
        '   The following are a subset of the MxM_SDataType
        Dim CStar(,) As Double                        '(p x Ni*r + Nb) matrix of C*(A) & H(A) and Nb=X'V*inv(R)
        Dim C(,) As Double                            '(Ni*r,) Array of C = P*Q From HS[A,theta](B) = Y - c'(A) - x'i(A)B
        Dim CP(,) As Double
        Dim Vc(,) As Double                           '(Ni*r,) Array of (Nb,) and left part of H

        Dim Gradient() As Double                      '(p,q) 1st order in q term Derivatives
        Dim GHG As Double
        Dim Hessian(,) As Double                      '(q,q) 2nd order in q term Derivatives, Vc() is C'(A)Vc(A)
        Dim HessianSing As Integer                        'Negative Definite is 4 for newton-Raphson (>maxLike)

        '****************************************************************************************
        ' Performance Enhancement
        ' Warning Array for 2nd Derivatives
        'Constants needed for Step 1 and Deriviative terms in Step 2
        '****************************************************************************************
        Dim HessWarning As Integer
        Dim MVQVc() As Double
        Dim MVQGrad() As Double
        Dim MVQHess() As Double
        Dim SecondSubjectCount As Integer             '(Ni,) Number of rows for variables Y, X, and R of this variable

        Dim Pvec() As MxM_PvecType
        Dim Pmat(,) As MxM_PmatType                        'SData Pmat(0,i) for nz=0, Pmat(N+1,i) for nz = n
        ' V are NOT Saved, used to make C, Gradient, and Hessian
        Dim V(,) As Double                            '(Ni,) Array of (Ni+(Nb,Nb)), Nb=X'*(R*)^-1*X and R* = preconditioned R.
        ' V1 & V1X are NOT saved, Only needs to be computed Once
        Dim V1(,) As Double                           '(Ni,) Array of (Ni,Ni), Inverse of R.
        Dim V1X(,) As Double                          '(Ni,) Array of (Ni,Nb), Inverse of R times X Variable.

        Dim H(,) As Double
        Dim W(,) As Double

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_SData2Type
            result.ConvHAbs = ConvHAbs
            result.ConvHRel = ConvHRel
            If CStar IsNot Nothing Then result.CStar = CType(CStar.Clone(), Double(,))
            If C IsNot Nothing Then result.C = CType(C.Clone(), Double(,))
            If CP IsNot Nothing Then result.CP = CType(CP.Clone(), Double(,))
            If Vc IsNot Nothing Then result.Vc = CType(Vc.Clone(), Double(,))
            If Gradient IsNot Nothing Then result.Gradient = CType(Gradient.Clone(), Double())
            result.GHG = GHG
            If Hessian IsNot Nothing Then result.Hessian = CType(Hessian.Clone(), Double(,))
            result.HessianSing = HessianSing
            result.HessWarning = HessWarning
            If MVQVc IsNot Nothing Then result.MVQVc = CType(MVQVc.Clone(), Double())
            If MVQGrad IsNot Nothing Then result.MVQGrad = CType(MVQGrad.Clone(), Double())
            If MVQHess IsNot Nothing Then result.MVQHess = CType(MVQHess.Clone(), Double())
            result.SecondSubjectCount = SecondSubjectCount
            ' Each MxM_PvecType holds up to eleven arrays, so each element is cloned rather than
            ' copying the Pvec array in one step.
            If Pvec IsNot Nothing Then
                Dim upper As Integer = Pvec.GetUpperBound(0)
                ReDim result.Pvec(upper)
                For k As Integer = 0 To upper
                    result.Pvec(k) = CType(Pvec(k).Clone(), MxM_PvecType)
                Next
            End If
            ' Pmat is a two-dimensional array of MxM_PmatType, and each element carries many
            ' arrays. Every element is cloned across both dimensions, so a Pmat of upper bounds
            ' (2, 3) produces 12 element clones.
            If Pmat IsNot Nothing Then
                Dim upper As Integer = Pmat.GetUpperBound(0)
                Dim upper2 As Integer = Pmat.GetUpperBound(1)
                ReDim result.Pmat(upper, upper2)
                For k As Integer = 0 To upper
                    For m As Integer = 0 To upper2
                        result.Pmat(k, m) = CType(Pmat(k, m).Clone(), MxM_PmatType)
                    Next
                Next
            End If
            If V IsNot Nothing Then result.V = CType(V.Clone(), Double(,))
            If V1 IsNot Nothing Then result.V1 = CType(V1.Clone(), Double(,))
            If V1X IsNot Nothing Then result.V1X = CType(V1X.Clone(), Double(,))
            If H IsNot Nothing Then result.H = CType(H.Clone(), Double(,))
            If W IsNot Nothing Then result.W = CType(W.Clone(), Double(,))
            Return result
        End Function
    End Structure

    ''' <summary>
    ''' Every array field is copied only when present. TrTCPC and G1Term to G3Term are plain Doubles
    ''' and copy by value.
    ''' </summary>
    <Serializable()> Public Structure MxM_PvecType            'Beginning of Pvec extension Types
        Implements ICloneable
        Dim D(,) As Double                               '
        Dim P(,) As Double                               'Preconditioned Product of each D matrix(the p in pvec)
        Dim DV(,) As Double                              'Product of DV
        '********************************************
        'Step 1 Terms in Gradient
        '********************************************
        Dim DX(,) As Double
        Dim CP(,) As Double
        Dim CPC(,) As Double
        Dim TCPC(,) As Double
        Dim TrTCPC As Double

        '********************************************
        'Step 2 components
        '********************************************
        Dim E() As Double
        Dim G1Term As Double      'Delta Inc Component 1, being processed.
        Dim G2Term As Double      'Delta Inc Component 2, being processed.
        Dim G3Term As Double      'Delta Inc Component 3, being processed.
        '********************************************
        'Step 3 Components of Hessian(rs element)
        '********************************************
        Dim VVr(,) As Double       ' Constant needed for derivative terms that may have
        Dim VVrV(,) As Double      ' a Delta of 1.
        '********************************************
        'Step 4 Components of Hessian(rs element)
        '********************************************
        Dim H2r(,) As Double   ' Constant needed by H2r, H3r, VVr and VVrV for group_i (Needed because of 3rd order matrix). sum(j!=kr)(PjsPkrQkr) for each r
        Dim H3r(,) As Double   ' sum(PkrQkr)*Hr

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_PvecType
            If D IsNot Nothing Then result.D = CType(D.Clone(), Double(,))
            If P IsNot Nothing Then result.P = CType(P.Clone(), Double(,))
            If DV IsNot Nothing Then result.DV = CType(DV.Clone(), Double(,))
            If DX IsNot Nothing Then result.DX = CType(DX.Clone(), Double(,))
            If CP IsNot Nothing Then result.CP = CType(CP.Clone(), Double(,))
            If CPC IsNot Nothing Then result.CPC = CType(CPC.Clone(), Double(,))
            If TCPC IsNot Nothing Then result.TCPC = CType(TCPC.Clone(), Double(,))
            result.TrTCPC = TrTCPC
            If E IsNot Nothing Then result.E = CType(E.Clone(), Double())
            result.G1Term = G1Term
            result.G2Term = G2Term
            result.G3Term = G3Term
            If VVr IsNot Nothing Then result.VVr = CType(VVr.Clone(), Double(,))
            If VVrV IsNot Nothing Then result.VVrV = CType(VVrV.Clone(), Double(,))
            If H2r IsNot Nothing Then result.H2r = CType(H2r.Clone(), Double(,))
            If H3r IsNot Nothing Then result.H3r = CType(H3r.Clone(), Double(,))
            Return result
        End Function
    End Structure  'End of Pvec Extension types

    ''' <summary>
    ''' Every array is copied only when present, and the scalar trace and Hessian parts copy by
    ''' value. A cloned element is therefore independent of its source.
    ''' </summary>
    <Serializable()> Public Structure MxM_PmatType            'Beginning of Pmat Extension Types
        Implements ICloneable
        'Note that Pmat & PVec Permutations are the full nr_ of the repeated variables
        '  i.e., Pmat(1,1) is an AR(1) Pmatrix and the Pvec 2nd index is 0 for the intercept parameter,
        '  1 for the AR(1) parameter
        Dim CPCP() As Double
        Dim CQ() As Double
        Dim PCP() As Double
        Dim Q(,) As Double

        Dim S(,) As Double                                '(2*Nb+1, nz)  Nb(#:X,#:R,#:R) *C(A(b))
        Dim H As Double                                   'Main Ordinary Least Squares Component
        Dim W As Double                                   'Weight
        Dim TrDVDV As Double                              'Tr(DViDVi)
        Dim TrTCPC2 As Double                             'Used for Permutation Vector Step 1
        '********************************************
        'Step 3 Components of Hessian(rs element) and Hessian
        '********************************************
        Dim Hessian As Double
        Dim H1rs As Double    'H part 1 for cooresponding isr
        Dim H2rs As Double    'H part 2 for correspondig isr
        Dim H3rs As Double    'H part 3 for corresponding sir

        '********************************************
        'Step 4 Components of Hessian(rs element)
        '********************************************
        Dim Hrs2(,) As Double    'H for 2nd order terms for each r,s combination
        Dim Hrs3(,) As Double    'H for 3rd order terms for each r,s combination
        Dim VVrs(,) As Double    'Derivative Meand of the Var-Covariance matrix
        'by derivative w.r.t. s, then r
        Dim VVrVVs(,) As Double  'Derivative Meand of the Var-Covariance matrix inv
        'by derivative w.r.t. s, then r
        Dim VVrsV(,) As Double  'Derivative Meand of the Var-Covariance matrix
        'by derivative w.r.t. s, then r
        Dim VVrVVsV(,) As Double   'Derivative Meand of the Var-Covariance matrix inv
        'by derivative w.r.t. s, then r
        Dim TrVVrVVs As Double    'Trace of VVr and VVV combination without summation
        Dim TrCQ As Double
        Dim TrCPCP As Double

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim result As MxM_PmatType
            If CPCP IsNot Nothing Then result.CPCP = CType(CPCP.Clone(), Double())
            If CQ IsNot Nothing Then result.CQ = CType(CQ.Clone(), Double())
            If PCP IsNot Nothing Then result.PCP = CType(PCP.Clone(), Double())
            If Q IsNot Nothing Then result.Q = CType(Q.Clone(), Double(,))
            If S IsNot Nothing Then result.S = CType(S.Clone(), Double(,))
            result.H = H
            result.W = W
            result.TrDVDV = TrDVDV
            result.TrTCPC2 = TrTCPC2
            result.Hessian = Hessian
            result.H1rs = H1rs
            result.H2rs = H2rs
            result.H3rs = H3rs
            If Hrs2 IsNot Nothing Then result.Hrs2 = CType(Hrs2.Clone(), Double(,))
            If Hrs3 IsNot Nothing Then result.Hrs3 = CType(Hrs3.Clone(), Double(,))
            If VVrs IsNot Nothing Then result.VVrs = CType(VVrs.Clone(), Double(,))
            If VVrVVs IsNot Nothing Then result.VVrVVs = CType(VVrVVs.Clone(), Double(,))
            If VVrsV IsNot Nothing Then result.VVrsV = CType(VVrsV.Clone(), Double(,))
            If VVrVVsV IsNot Nothing Then result.VVrVVsV = CType(VVrVVsV.Clone(), Double(,))
            result.TrVVrVVs = TrVVrVVs
            result.TrCQ = TrCQ
            result.TrCPCP = TrCPCP
            Return result
        End Function
    End Structure   'End of Pmat Extension Type

    '*********************************************************************************************
    '                       BEGIN Performance Enhancement types
    '*********************************************************************************************
    <Serializable()> Public Structure MxM_HatType             'Required for Deletion Diagnostics
        ''' <summary>
        ''' There is no Clone here, so a copy shares the H array with the original.
        ''' </summary>
        Dim Done As Integer                                 'No impact on timings minimal space requirements
        Dim Eps As Double
        Dim H(,) As Double
        Dim N As Integer
    End Structure

    <Serializable()> Public Structure MxM_NewtonType          'Required for Performance Enhancement
        ''' <summary>
        ''' Only scalars, so assignment gives a full, independent copy of the iteration state.
        ''' </summary>
        Dim Azero As Double                                            'Proportionalize the model constant
        Dim BestInd As Integer                                         'Index to the best likelihood
        Dim BestLike As Double                                         'Best likelihood for a vecotr
        Dim iter As Integer                                            'Counter for iterations for this vector
        Dim Lambda As Double                                           'Model constant
        Dim LastLike As Double                                         'Most recent update of Like or BestLike
        Dim Likelihood As Double                                       'Most recent likelihood for the individual D_i vector
        Dim MaxNRIters As Integer                                      'Maximum Newton-Rahson iterations
        Dim MaxFSIters As Integer                                      'Maximum Fisher-Scoring iterations
        Dim NumNRIters As Integer                                      'Actual Number of Newton-Raphson iterations
        Dim NumFSIters As Integer                                      'Actual Number of Fisher-Scoring iterations
        Dim MaxIters As Integer                                        'Maximum Iterations for this Vector
        Dim SumInc As Double
        Dim SumLikeInc As Double                                       'Sum of Like1-Like2, Like2-Like3 since last best likelihood
        Dim SumParms As Double                                         'Sum of the parameters (diags only)
    End Structure

    '*********************************************************************************************
    <Serializable()> Public Structure MxM_DEType              'Required for Differential Analysis
        ''' <summary>
        ''' Only scalars, so assignment copies it completely.
        ''' </summary>
        Dim Inheritance As Double
        Dim iter As Integer
        Dim Mutate As Double
        Dim Mutate1 As Double
        Dim MaxIters As Integer
        Dim MutDecrease As Double
        Dim MinIters As Integer
        Dim MaxObj As Double
        Dim MinObj As Double
        Dim NumInd As Integer
        Dim NumInitialPool As Integer
        Dim NumIndPerParm As Integer
        Dim NumParms As Integer
        Dim NumSupers As Integer
        Dim Range As Double
        Dim RelChange As Double
        Dim Seed As Integer
        Dim superiter As Integer
        Dim Time As Double
    End Structure

    '*********************************************************************************************
    '                       END Performance Enhancement types
    '*********************************************************************************************

    <Serializable()> Public Structure MxM_Type

        ''' <summary>
        ''' The top-level state of one analysis. There is no Clone, so assigning an MxM_Type shares
        ''' every array it holds (Pool, Pool1, S, GR, PList, Power, Raw and the rest). PoolBest and
        ''' PoolBest1 are held by value, but their arrays stay shared with whatever pool they came
        ''' from unless they are filled through MxM_PoolType.Clone.
        ''' </summary>
        Dim Alpha As Double          'For vector parameter
        Dim Alphas() As Double       'Vector parameters
        Dim Azero As Double
        Dim BestInd As Integer
        Dim Beta() As Double
        Dim Block1() As MxM_SubjectType
        Dim Block2() As MxM_SubjectType
        Dim BlockPos() As Integer                    'Position of the subject level within G matrix.
        Dim C() As PassStructures.PassChartType
        Dim CorrPositive As Integer
        Dim Combo As Integer
        Dim Dbl As Integer
        Dim DE As MxM_DEType
        Dim Deriv As MxM_DerivType
        Dim DFmtB As Integer                         'Design Matrix Format Flags
        Dim DFmtP As Integer
        Dim DFmtM As Integer
        Dim DFmtV As Integer
        Dim Fixed As MxM_MDLType
        Dim FormError As String
        Dim GR() As MxM_GrType
        Dim Grouping As Integer
        Dim Hat As MxM_HatType
        Dim HortAxis As Integer
        Dim Hy As MxM_SData2Type
        Dim InFlag As Integer                 'FREE Parameter Flags 1-Free, 0-Not based on repeated structure 2

        Dim jAlpha As Integer
        Dim jTrm As Integer
        Dim LastObj As Double
        Dim LikeType As Integer
        Dim LikeName As String
        Dim Lvars() As PassStructures.FactorType
        Dim MSE As Double
        Dim MaxNi As Integer                                        'New maximum
        Dim MaxTimeDiff As Double

        Dim Mdl As MdlInType
        Dim MdlF As MdlModelType                        '1. Used for Output as 2. Performing Manipulations.
        Dim MdlR() As MdlModelType
        Dim Min As RangeStats
        Dim MR As MixedModelIndex
        Dim NArray As Integer                                       'Size of 1 dimensional arrays.
        Dim Nr As MxM_NewtonType                             'From Table1.prc (Get Table)
        Dim NT As Integer                               'Number of levels of Valid Time
        Dim NumAlphas As Integer
        Dim NumMeanPlots As Integer
        Dim NumBlocks() As Integer                  'Number of levels in each Variable
        Dim NumGReTries As Integer
        Dim NumLVars As Integer                         'Total # of Variables to be Analyzed. (Some Models Have less. C(A) is Saved or used.    'Always Integer
        Dim NumPlist As Integer                         'The rows are PLIST, SLIST, etc. Number of Plist Factors
        Dim NumPlots1 As Integer                        'number of Plots for the G Matrices.                   'Always Integer
        Dim NumPlots2 As Integer                        'number of Plots for the R Matrices
        Dim NumPlots3 As Integer                        'number of Plots for the V Matrices
        Dim NumSubjectPlots As Integer
        Dim NumRandom As Integer                        'Number of Random Variables    'Always Integer
        Dim NumRepeated As Integer                      'Number of Repeated Variables
        Dim NumVars As Integer
        Dim NumSims As Integer
        Dim RandomSeed As Double
        Dim SeedWasGenerated As Boolean
        Dim NumSubjects As Integer
        Dim NX As Integer
        Dim NW As Integer
        Dim nz As Integer
        Dim NTmU As Integer
        Dim P() As PassStructures.PassPlotType                      'Plot Type for ShowPlots (1=linear)
        Dim PList() As MxM_IndexType
        Dim Pool() As MxM_PoolType
        Dim PoolBest As MxM_PoolType
        Dim Pool1() As MxM_PoolType
        Dim PoolBest1 As MxM_PoolType
        ''' <summary>
        ''' Four-dimensional array, so every index must be in range for all four dimensions at once.
        ''' </summary>
        Dim Power(,,,) As SimulationType
        Dim Random() As MxM_MDLType
        Dim RandomType As Integer
        Dim Raw() As MxM_DataType
        Dim RepeatedType As Integer
        Dim Repeated() As MxM_RepeatedType
        Dim RName As String                             'This type (1-Cov, 2-Corr, 4-TPB) of R
        Dim RType As Integer
        Dim S() As MxM_SDataType
        Dim S2 As Double         'Sigma2 revision temporary variables for more stable convergence
        Dim SectionCount As Integer
        Dim SectionList() As PassStructures.SectionListType
        Dim ShowComp As Integer
        Dim ShowCompDesign As Integer
        Dim ShowCompCombo As Integer
        Dim ShowFES As Integer
        Dim ShowHess As Integer
        Dim ShowHT As Integer
        Dim ShowLTerm As Integer                               'Used for Fixed Terms
        Dim ShowLComp As Integer
        Dim ShowLMean As Integer
        Dim ShowLSMeans As Integer                             'Used for Fixed Terms
        Dim ShowLSMeansDesign As Integer
        Dim ShowLSMeansCombo As Integer
        Dim ShowNotes As Integer
        Dim ShowPlotType1 As Integer                           'Flag that indicates the G Plots are to be shown.
        Dim ShowPlotType2 As Integer                           'Flag that indicates the R Plots are to be shown.
        Dim ShowPlotType3 As Integer                           'Flag that indicates the V Plots are to be shown.
        Dim ShowPlotsMeans As Integer
        Dim ShowPlotsSubjects As Integer
        Dim ShowPlots As Integer
        Dim ShowRS As Integer
        Dim ShowVC As Integer
        Dim ShowVCE As Integer
        Dim ShowVi As Integer
        Dim Sigma2 As Double
        Dim SimNo As Integer                             'Current Simulation Number of the Fixed Term Currently being processed
        Dim SimAlpha As Double
        Dim SimAlphaStr As String
        Dim SolInVar As PassStructures.FactorType        'Input Variable if X is the solution
        Dim SolOutVar As PassStructures.FactorType       'Output Variable if Expected Value of X is the OutVar.
        Dim SolutionType As Integer
        Dim SolveFor As Integer
        Dim StartingValueN As Integer                    'Number of Simulations
        Dim StartingValueTry As Integer                  'Which of the # Simulations for this try
        Dim StartingValues() As Double
        Dim Subject() As MxM_SubjectType
        Dim SubjectPos As Integer
        Dim SubjectVar As PassStructures.FactorType
        Dim TimeVar As PassStructures.FactorType
        Dim Time1 As Double
        Dim Time2 As Double
        Dim TmU() As Double
        Dim TempFileName1 As String      'Temporary File for SOLV output data
        Dim TempFileName2 As String      'Temporary File for SIMU output data
        Dim TempFileNo1 As Integer       'File Number for Temporary File
        Dim TempFileNo2 As Integer       'File Number for Temporary File
        Dim Tests() As LinearModelTypes.LinTestType
        Dim UniformScaling As Integer
        Dim Warning As Integer
        Dim WmfMName() As String
        Dim WmfSName() As String
        Dim WmfName1() As String                                    'Wmf Filename for the Diagonal Variance Plots of G Matrices
        Dim WmfName2() As String                                    'Wmf Filename for Variance and Covariance Plots of G Matrices
        Dim WmfName3() As String                                    'Wmf Filename for the diagonal Variance Plots of the R Matrices
        Dim XVX() As Double
        Dim XVY() As Double
        Dim YVY As Double
        Dim YVar As PassStructures.FactorType
        Dim ZeroVar As Double
        Dim ZeroCorr As Double

    End Structure

    ''' <summary>
    ''' NumSimulations is the denominator for NumRejects. For example, 37 rejects in 200 simulations
    ''' gives a power of 0.185. NumSimulations must be positive before Power is derived from the two
    ''' counts.
    ''' </summary>
    <Serializable()> Public Structure SimulationType
        Dim Alpha As Double                             'Alpha of the test
        Dim NumSimulations As Integer                    'Number of simulation for a particular N for the test
        Dim NumRejects As Integer                        'Number of rejects (Denom based on NumSimulation)
        Dim N As Integer                                 '# of subject for this particular test
        Dim Power As Double                              'Calculated Power for this N and this test
    End Structure


End Module
