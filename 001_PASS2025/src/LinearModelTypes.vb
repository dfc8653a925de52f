''' <summary>
''' Holds the data structures for linear and mixed model setup and results: model terms,
''' degree-of-freedom groups, contrasts, hypothesis tests, least-squares means and covariate values.
''' The types that implement ICloneable make deep copies: scalars and strings are copied directly,
''' arrays of Integer, Double or String are copied with Array.Clone, and arrays of structures are
''' rebuilt with each element cloned in turn. MdlModelType sits at the top, so its Clone works down
''' through MLTermType, TestInfoType, LinTestType, ContrastType, CDetailType, MLDFType and
''' MLVarCCType. In every Clone, an array that is Nothing stays Nothing in the copy. The structures
''' without Clone share their arrays with any copy made by assignment.
''' </summary>
Module LinearModelTypes
	''' <summary>
	''' One linear test: a contrast, its F-test result, a least-squares mean and a detail block.
	''' Clone copies the scalars and calls Clone on each nested structure, so the contrast matrices
	''' end up in new arrays rather than shared ones.
	''' </summary>
	<Serializable()> Public Structure LinTestType
		Implements System.ICloneable
		''' <summary>
		''' Fields declared with Dim inside a Structure are Public, so any code holding one of these
		''' values can read or set its fields directly.
		''' </summary>
		Dim Active As Integer
		Dim C As ContrastType
		Dim Name As String
		Dim NumBonferroni As Integer
		Dim Lambda As Double
		Dim F As FTestType
		Dim Ls As LSMeanType
		Dim L As CDetailType
		Dim SkipLine As Integer
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim LinTest As New LinTestType
			LinTest.Active = Active
			' C.Clone() returns Object, and it is assigned to the ContrastType field without
			' CType. That implicit narrowing compiles only with Option Strict Off, and the same
			' holds for F, Ls and L below.
			LinTest.C = C.Clone()
			LinTest.NumBonferroni = NumBonferroni
			LinTest.Name = Name
			LinTest.Lambda = Lambda
			LinTest.F = F.Clone()
			LinTest.Ls = Ls.Clone()
			LinTest.L = L.Clone()
			LinTest.SkipLine = SkipLine
			' Assigning to Clone boxes the structure as Object. Callers unbox it, as
			' MLTermType.Clone does with CType for Test0.
			Clone = LinTest
		End Function
	End Structure
	''' <summary>
	''' Holds only Double fields, so a plain assignment already gives an independent copy. Clone
	''' exists so that it can take part in the ICloneable chain of LinTestType.
	''' </summary>
	<Serializable()> Public Structure FTestType
		Implements System.ICloneable
		Dim LBMean As Double
		Dim Value As Double
		Dim NumDF As Double
		Dim DenDF As Double
		Dim ProbLevel As Double
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim FTest As New FTestType
			FTest.LBMean = LBMean
			FTest.Value = Value
			FTest.NumDF = NumDF
			FTest.DenDF = DenDF
			FTest.ProbLevel = ProbLevel
			Clone = FTest
		End Function
	End Structure
	''' <summary>
	''' Label is a String, and strings are immutable in .NET, so the copy can share the reference.
	''' Every other field is a Double copied by value.
	''' </summary>
	<Serializable()> Public Structure LSMeanType
		Implements System.ICloneable
		Dim Label As String
		Dim Mean As Double
		Dim SE As Double
		Dim T As Double
		Dim DenDF As Double
		Dim ProbLevel As Double
		Dim LCL As Double
		Dim UCL As Double
		Dim Alpha As Double
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim LsMeann As New LSMeanType
			LsMeann.Label = Label
			LsMeann.Mean = Mean
			LsMeann.SE = SE
			LsMeann.T = T
			LsMeann.DenDF = DenDF
			LsMeann.ProbLevel = ProbLevel
			LsMeann.LCL = LCL
			LsMeann.UCL = UCL
			LsMeann.Alpha = Alpha
			Clone = LsMeann
		End Function
	End Structure
	''' <summary>
	''' A contrast made of one CDetailType per entry in Details. Clone gives the copy its own
	''' Details array, with each element cloned so that no X matrix or Estimable array is shared.
	''' </summary>
	<Serializable()> Public Structure ContrastType
		Implements System.ICloneable
		Dim NumVars As Integer
		Dim Details() As CDetailType
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim Contr As New ContrastType
			Contr.NumVars = NumVars
			' A Nothing array stays Nothing. An empty array has upper bound -1, and ReDim to -1
			' makes a zero-length array that the loop skips, so the copy keeps the difference
			' between Nothing and empty.
			If Details IsNot Nothing Then
				Dim N As Integer = Details.GetUpperBound(0)
				' ReDim to upper bound N gives N+1 slots. For example, three details have upper
				' bound 2, so ReDim Contr.Details(2) creates three slots and the loop fills
				' indices 0, 1 and 2.
				ReDim Contr.Details(N)
				For I As Integer = 0 To N
					Contr.Details(I) = Details(I).Clone()
				Next
			End If
			Clone = Contr
		End Function
	End Structure
	''' <summary>
	''' Estimable and X are copied with Array.Clone, which gives independent arrays because the
	''' elements are Integer and Double. Rank, Nrows and NCols are copied as stored, and Clone does
	''' not check them against the actual size of X.
	''' </summary>
	<Serializable()> Public Structure CDetailType
		Implements System.ICloneable
		Dim Estimable() As Integer
		Dim Rank As Integer
		Dim Nrows As Integer
		Dim NCols As Integer
		Dim X(,) As Double
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim CDetailc As New CDetailType
			If Estimable IsNot Nothing Then
				CDetailc.Estimable = CType(Estimable.Clone, Integer())
			End If
			CDetailc.Rank = Rank
			CDetailc.Nrows = Nrows
			CDetailc.NCols = NCols
			If X IsNot Nothing Then
				' Array.Clone keeps the rank and bounds of a two-dimensional array, so the copied
				' X has the same shape. CType is needed because Array.Clone returns Object.
				CDetailc.X = CType(X.Clone, Double(,))
			End If
			Clone = CDetailc
		End Function
	End Structure
	''' <summary>
	''' Mixes primitive arrays, which are copied with Array.Clone, and the Vars array of
	''' PassStructures.FactorType, which is rebuilt with each element passed through that type's own
	''' Clone.
	''' </summary>
	<Serializable()> Public Structure HypoTestType
		Implements System.ICloneable
		Dim DMat(,) As Double
		Dim Levels() As Integer
		Dim Mu(,) As Integer
		Dim NumDfs As Integer
		Dim NumMuRows As Integer
		Dim NumMuCols As Integer
		Dim NumVars As Integer
		Dim VarId() As Integer
		Dim Vars() As PassStructures.FactorType
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim HypoTestc As New HypoTestType
			If DMat IsNot Nothing Then
				HypoTestc.DMat = CType(DMat.Clone, Double(,))
			End If
			If Levels IsNot Nothing Then
				HypoTestc.Levels = CType(Levels.Clone, Integer())
			End If
			If Mu IsNot Nothing Then
				HypoTestc.Mu = CType(Mu.Clone, Integer(,))
			End If
			' The counts NumDfs, NumMuRows and NumMuCols are copied as values only. Clone never
			' resizes DMat or Mu to match them.
			HypoTestc.NumDfs = NumDfs
			HypoTestc.NumMuRows = NumMuRows
			HypoTestc.NumMuCols = NumMuCols
			If VarId IsNot Nothing Then
				HypoTestc.VarId = CType(VarId.Clone, Integer())
			End If
			HypoTestc.NumVars = NumVars
			' Uses the same rebuild-and-clone pattern as ContrastType.Details, so an empty Vars
			' array stays empty rather than becoming Nothing.
			If Vars IsNot Nothing Then
				Dim N As Integer = Vars.GetUpperBound(0)
				ReDim HypoTestc.Vars(N)
				For I As Integer = 0 To N
					HypoTestc.Vars(I) = Vars(I).Clone()
				Next
			End If
			Clone = HypoTestc
		End Function
	End Structure
	''' <summary>
	''' C is an Object array. Array.Clone copies only the references, so the copy gets a new array,
	''' but any reference-type objects stored in C are shared with the original.
	''' </summary>
	<Serializable()> Public Structure MLCatType
		Implements System.ICloneable
		Dim C() As Object '    DefineClass
		Dim CI() As Integer   ' Index
		Dim CIS() As Integer 'CategorySorted
		Dim NumC As Integer     'CatVarNumC
		Dim RefIndex As Integer 'ReferenceIndex
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim MLCat As New MLCatType
			If C IsNot Nothing Then
				MLCat.C = CType(C.Clone, Object())
			End If
			If CI IsNot Nothing Then
				MLCat.CI = CType(CI.Clone, Integer())
			End If
			If CIS IsNot Nothing Then
				MLCat.CIS = CType(CIS.Clone, Integer())
			End If
			MLCat.NumC = NumC
			MLCat.RefIndex = RefIndex
			Clone = MLCat
		End Function
	End Structure
	''' <summary>
	''' Value is a two-dimensional Double array. Cloning it keeps its shape, and the copy's values
	''' can change without affecting the original.
	''' </summary>
	<Serializable()> Public Structure CovVarType
		Implements System.ICloneable
		Dim CovVarId() As Integer 'DefineCovVar
		Dim NumCovVars As Integer 'ModelMLNumCOVV
		Dim NumCombos As Integer 'CovVarNumCombo
		Dim Value(,) As Double 'CovVarValue
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim CovVarc As New CovVarType
			If CovVarId IsNot Nothing Then
				CovVarc.CovVarId = CType(CovVarId.Clone, Integer())
			End If
			CovVarc.NumCovVars = NumCovVars
			CovVarc.NumCombos = NumCombos
			If Value IsNot Nothing Then
				CovVarc.Value = CType(Value.Clone, Double(,))
			End If
			Clone = CovVarc
		End Function
	End Structure
	''' <summary>
	''' One degree-of-freedom group. Clone copies its Integer and String arrays with Array.Clone and
	''' rebuilds LSMean element by element, because each LinTestType holds nested arrays that
	''' Array.Clone alone would share.
	''' </summary>
	<Serializable()> Public Structure MLDFType
		Implements System.ICloneable
		Dim Active As Integer
		Dim Label As String
		Dim Lvl() As Integer
		Dim NumVars As Integer
		Dim SubjectType() As Integer
		Dim Term As Integer
		Dim LSMean() As LinTestType
		Dim Type As Integer
		Dim VarId() As Integer
		Dim NameVars() As String
		Dim NameLevels() As String
		Dim VarType_Renamed() As Integer
		Dim Vc As Integer
		Dim GUid As Integer
		Dim NumGrps As Integer
		Dim GrpLvl() As Integer
		Dim V As MLVarCCType
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim MLdfC As New MLDFType
			MLdfC.Active = Active
			MLdfC.Label = Label
			If Lvl IsNot Nothing Then
				MLdfC.Lvl = CType(Lvl.Clone, Integer())
			End If
			MLdfC.NumVars = NumVars
			If SubjectType IsNot Nothing Then
				MLdfC.SubjectType = CType(SubjectType.Clone, Integer())
			End If
			MLdfC.Term = Term
			If LSMean IsNot Nothing Then
				Dim N As Integer = LSMean.GetUpperBound(0)
				ReDim MLdfC.LSMean(N)
				For I As Integer = 0 To N
					' Each LinTestType.Clone in turn clones its contrast and detail blocks, so
					' this loop copies the whole nested tree for every least-squares mean.
					MLdfC.LSMean(I) = LSMean(I).Clone
				Next
			End If
			MLdfC.Type = Type
			If VarId IsNot Nothing Then
				MLdfC.VarId = CType(VarId.Clone, Integer())
			End If
			If NameVars IsNot Nothing Then
				MLdfC.NameVars = CType(NameVars.Clone, String())
			End If
			If NameLevels IsNot Nothing Then
				MLdfC.NameLevels = CType(NameLevels.Clone, String())
			End If
			If VarType_Renamed IsNot Nothing Then
				MLdfC.VarType_Renamed = CType(VarType_Renamed.Clone, Integer())
			End If
			MLdfC.Vc = Vc
			MLdfC.GUid = GUid
			MLdfC.NumGrps = NumGrps
			If GrpLvl IsNot Nothing Then
				MLdfC.GrpLvl = CType(GrpLvl.Clone, Integer())
			End If
			' V is a structure, so it is never Nothing and is cloned unconditionally. Any of its
			' arrays that are Nothing stay Nothing in the copy.
			MLdfC.V = CType(V.Clone, MLVarCCType)
			Clone = MLdfC
		End Function
	End Structure
	''' <summary>
	''' The per-term record. Clone copies the scalars and Integer arrays, then clones TestInfo,
	''' Test0 and every cell of the two-dimensional Test grid.
	''' </summary>
	<Serializable()> Public Structure MLTermType
		Implements System.ICloneable
		Dim Active As Integer
		Dim DfList() As Integer
		Dim LogLike As Double
		Dim Name As String
		Dim NameCase As String 'TermNameCase
		Dim NumDF As Integer
		Dim NumSubTerms As Integer
		Dim NumTests As Integer
		Dim NumTestVar1 As Integer
		Dim NumTestVar2 As Integer
		Dim NumVars As Integer
		Dim Order As Integer
		Dim R2 As Double
		Dim RefIndex() As Integer
		Dim SubTerms() As Integer
		Dim Trm As Integer
		Dim TrmUsed As Integer
		Dim TestInfo As TestInfoType
		Dim Test0 As LinTestType
		Dim Test(,) As LinTestType
		Dim Type As Integer
		Dim V As MLVarCCType
		Dim VarId() As Integer
		Dim VarType_Renamed() As Integer
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim MLTermC As New MLTermType
			MLTermC.Active = Active
			If DfList IsNot Nothing Then
				MLTermC.DfList = CType(DfList.Clone, Integer())
			End If
			MLTermC.LogLike = LogLike
			MLTermC.Name = Name
			MLTermC.NameCase = NameCase
			MLTermC.NumDF = NumDF
			MLTermC.NumSubTerms = NumSubTerms
			MLTermC.NumTests = NumTests
			MLTermC.NumTestVar1 = NumTestVar1
			MLTermC.NumTestVar2 = NumTestVar2
			MLTermC.NumVars = NumVars
			MLTermC.Order = Order
			MLTermC.R2 = R2
			If RefIndex IsNot Nothing Then
				MLTermC.RefIndex = CType(RefIndex.Clone, Integer())
			End If
			If SubTerms IsNot Nothing Then
				MLTermC.SubTerms = CType(SubTerms.Clone, Integer())
			End If
			MLTermC.Trm = Trm
			MLTermC.TrmUsed = TrmUsed
			MLTermC.TestInfo = CType(TestInfo.Clone, TestInfoType)
			MLTermC.Test0 = CType(Test0.Clone, LinTestType)
			' Each dimension's upper bound is read separately. For example, Test sized (1,2) gives
			' N=1 and M=2, so ReDim makes a 2-by-3 grid and the nested loops clone all 6 cells.
			' Array.Clone on Test would copy the structures but leave their inner arrays shared.
			If Test IsNot Nothing Then
				Dim N As Integer = Test.GetUpperBound(0)
				Dim M As Integer = Test.GetUpperBound(1)
				ReDim MLTermC.Test(N, M)
				For I As Integer = 0 To N
					For J As Integer = 0 To M
						MLTermC.Test(I, J) = Test(I, J).Clone()
					Next
				Next
			End If
			MLTermC.Type = Type
			MLTermC.V = CType(V.Clone, MLVarCCType)
			If VarId IsNot Nothing Then
				MLTermC.VarId = CType(VarId.Clone, Integer())
			End If
			If VarType_Renamed IsNot Nothing Then
				MLTermC.VarType_Renamed = CType(VarType_Renamed.Clone, Integer())
			End If
			Clone = MLTermC
		End Function
	End Structure
	''' <summary>
	''' Class and continuous variable ids plus level counts. All three arrays are copied with
	''' Array.Clone, and the counts are copied as stored.
	''' </summary>
	<Serializable()> Public Structure MLVarCCType
		Implements System.ICloneable
		'DefineModelContinuous
		Dim ClassVarId() As Integer
		'DefineModelContinuous
		Dim ClassLvl() As Integer
		' DefinemodelClass
		Dim ContinuousVarId() As Integer
		' ModelMLNumCLassV
		Dim NumClassVars As Integer
		' ModelMNumContv
		Dim NumContinuousVars As Integer
		' TotalNumberOfLevels
		Dim NumLevels As Integer
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim MlCvc As New MLVarCCType
			If ClassVarId IsNot Nothing Then
				MlCvc.ClassVarId = CType(ClassVarId.Clone, Integer())
			End If
			If ClassLvl IsNot Nothing Then
				MlCvc.ClassLvl = CType(ClassLvl.Clone, Integer())
			End If
			If ContinuousVarId IsNot Nothing Then
				MlCvc.ContinuousVarId = CType(ContinuousVarId.Clone, Integer())
			End If
			MlCvc.NumClassVars = NumClassVars
			MlCvc.NumContinuousVars = NumContinuousVars
			MlCvc.NumLevels = NumLevels
			Clone = MlCvc
		End Function
	End Structure
	''' <summary>
	''' The top-level model description. One Clone call copies everything reachable from it, so its
	''' cost grows with the total size of the terms, their test grids, the df groups and the
	''' contrast matrices.
	''' </summary>
	<Serializable()> Public Structure MdlModelType
		Implements System.ICloneable
		Dim Cat() As MLCatType
		Dim CatVarIdUsed() As Integer
		Dim COV As CovVarType
		Dim DfGroups() As MLDFType
		Dim FormError As String
		Dim H As HypoTestType
		Dim InModel As String
		Dim Intercept As Integer
		Dim MaxOrder As Integer
		Dim NoInt As Integer
		Dim NumFactors As Integer
		Dim NumTerms As Integer
		Dim NumXs As Integer
		Dim NumXVars As Integer
		Dim NumCatVarIdUsed As Integer
		Dim OutModel As String
		Dim Terms() As MLTermType
		Dim Vars() As PassStructures.FactorType
		Dim VLab() As String
		Dim XLab() As String
		Dim XLab1() As String
		Dim XLab2() As String
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim MdlModelc As New MdlModelType
			' Each MLCatType is cloned on its own so that the Index and sorted-category arrays are
			' not shared. Objects held in each C array are still shared.
			If Cat IsNot Nothing Then
				Dim N As Integer = Cat.GetUpperBound(0)
				ReDim MdlModelc.Cat(N)
				For I As Integer = 0 To N
					MdlModelc.Cat(I) = Cat(I).Clone()
				Next
			End If
			If CatVarIdUsed IsNot Nothing Then
				MdlModelc.CatVarIdUsed = CType(CatVarIdUsed.Clone, Integer())
			End If
			' COV and H are structures that always exist, so they are cloned without a Nothing
			' check.
			MdlModelc.COV = CType(COV.Clone, CovVarType)
			If DfGroups IsNot Nothing Then
				Dim N As Integer = DfGroups.GetUpperBound(0)
				ReDim MdlModelc.DfGroups(N)
				For I As Integer = 0 To N
					MdlModelc.DfGroups(I) = DfGroups(I).Clone()
				Next
			End If
			MdlModelc.FormError = FormError
			MdlModelc.H = CType(H.Clone, HypoTestType)
			MdlModelc.InModel = InModel
			MdlModelc.Intercept = Intercept
			MdlModelc.MaxOrder = MaxOrder
			MdlModelc.NoInt = NoInt
			MdlModelc.NumFactors = NumFactors
			MdlModelc.NumTerms = NumTerms
			MdlModelc.NumXs = NumXs
			MdlModelc.NumXVars = NumXVars
			MdlModelc.NumCatVarIdUsed = NumCatVarIdUsed
			MdlModelc.OutModel = OutModel
			If Terms IsNot Nothing Then
				Dim N As Integer = Terms.GetUpperBound(0)
				ReDim MdlModelc.Terms(N)
				For I As Integer = 0 To N
					' Terms elements are unboxed with CType, while Cat, DfGroups and Vars assign
					' the returned Object directly.
					MdlModelc.Terms(I) = CType(Terms(I).Clone, MLTermType)
				Next
			End If
			If Vars IsNot Nothing Then
				Dim N As Integer = Vars.GetUpperBound(0)
				ReDim MdlModelc.Vars(N)
				For I As Integer = 0 To N
					MdlModelc.Vars(I) = Vars(I).Clone()
				Next
			End If
			' The label arrays hold strings only, so Array.Clone is enough for an independent
			' copy.
			If VLab IsNot Nothing Then
				MdlModelc.VLab = CType(VLab.Clone, String())
			End If
			If XLab IsNot Nothing Then
				MdlModelc.XLab = CType(XLab.Clone, String())
			End If
			If XLab1 IsNot Nothing Then
				MdlModelc.XLab1 = CType(XLab1.Clone, String())
			End If
			If XLab2 IsNot Nothing Then
				MdlModelc.XLab2 = CType(XLab2.Clone, String())
			End If
			Clone = MdlModelc
		End Function
	End Structure
	''' <summary>
	''' Has no Clone. Assignment copies LogDet, SignDet and CantCompute, but Vc and VcLower stay the
	''' same arrays in both values.
	''' </summary>
	<Serializable()> Public Structure MdlVarType
		Dim LogDet As Double
		Dim SignDet As Double

		Dim CantCompute As Integer
		Dim Vc(,) As Double
		Dim VcLower(,) As Double
	End Structure
	''' <summary>
	''' Has no Clone. Assigning it shares every array, including the four-dimensional Cnt and Mean
	''' arrays and the Term and TermUsed arrays, so a change through one copy shows through the
	''' other. An independent copy needs each array duplicated, with the MTermType elements copied
	''' through MTermType.Clone.
	''' </summary>
	<Serializable()> Public Structure MdlInType
		Dim BaselineMean As Double
		Dim ColLevel() As MxM_LevelType
		Dim Combo() As MxM_ComboType
		Dim Cnt(,,,) As Double
		Dim Groups() As MdlVarType
		Dim GrpFactor As Integer
		Dim Matrix_Renamed(,) As Double
		Dim MaxActiveTerm As Integer
		Dim MultipleDDiffTerm As Integer
		Dim Mean(,,,) As Double
		Dim MeansIn As String
		Dim MeansMatrix As Integer
		Dim NArray() As MxM_NArrayType
		Dim NumCols As Integer
		Dim NumDDiffCombos As Integer
		Dim NumNArrays As Integer
		Dim NumVCGrps As Integer
		Dim NumRows As Integer
		Dim NumSubjects() As Integer
		Dim NumTerms As Integer
		Dim NumTermsUsed As Integer
		Dim RowLevel() As MxM_LevelType
		Dim Term() As MTermType
		Dim TermUsed() As MTermType
		Dim Tm() As Double
		Dim TMin As String
		Dim VCIn As String
	End Structure
	''' <summary>
	''' Wraps one Integer array, so an array of these values forms a jagged list in which each entry
	''' can hold a different number of levels.
	''' </summary>
	<Serializable()> Public Structure MxM_LevelType
		Dim Level() As Integer
	End Structure
	''' <summary>
	''' Each combo holds its own group ids, a mean matrix and a list of simulated subjects.
	''' Assigning it shares all three arrays.
	''' </summary>
	<Serializable()> Public Structure MxM_ComboType
		Dim Group() As Integer
		Dim Mean(,) As Double
		Dim Subject() As MxM_SimSubjectType
	End Structure
	''' <summary>
	''' Each simulated subject's Y array can have its own length, and assignment shares it.
	''' </summary>
	<Serializable()> Public Structure MxM_SimSubjectType
		Dim Col As Integer
		Dim Y() As Double
	End Structure
	''' <summary>
	''' Wraps one Integer array, giving the same jagged layout as MxM_LevelType.
	''' </summary>
	<Serializable()> Public Structure MxM_NArrayType
		Dim N() As Integer
	End Structure
	''' <summary>
	''' Clone copies the Double, Integer and String arrays with Array.Clone through single-line If
	''' checks, so arrays that are Nothing stay Nothing. Scalar and String fields are copied
	''' directly.
	''' </summary>
	<Serializable()> Public Structure MTermType
		Implements System.ICloneable

		Dim Active As Integer
		Dim Column As String
		Dim DDiff() As Double
		Dim DDiffCombo() As Double
		Dim Factor() As Integer
		Dim Input_Renamed As Integer
		Dim InputLabel As String
		Dim Item() As Double
		Dim Lab() As String
		Dim LabExt() As String
		Dim LabelNoStar As String
		Dim Label As String
		Dim List As String
		Dim Mag() As Double
		Dim Mean() As Double
		Dim NumFactors As Integer
		Dim NumLevels As Integer
		Dim NumLevelsExt As Integer
		Dim NumDDiffs As Integer
		Dim NumItems As Integer
		Dim Pattern() As Double
		Dim PatternExt() As Double
		Dim TrmUsed As Integer
		Dim TrmMdlF As Integer
		Dim VarNum() As Integer
		Dim X1 As Double 'TermFirstX


		Public Function Clone() As Object Implements ICloneable.Clone
			Dim MtermC As New MTermType
			MtermC.Active = Active

			MtermC.Column = Column
			' Each array is copied independently. DDiff and DDiffCombo in the copy can be changed
			' without affecting the original term.
			If DDiff IsNot Nothing Then MtermC.DDiff = CType(DDiff.Clone, Double())
			If DDiffCombo IsNot Nothing Then MtermC.DDiffCombo = CType(DDiffCombo.Clone, Double())
			If Factor IsNot Nothing Then MtermC.Factor = CType(Factor.Clone, Integer())
			MtermC.Input_Renamed = Input_Renamed
			MtermC.InputLabel = InputLabel
			If Item IsNot Nothing Then MtermC.Item = CType(Item.Clone, Double())
			If Lab IsNot Nothing Then MtermC.Lab = CType(Lab.Clone, String())
			If LabExt IsNot Nothing Then MtermC.LabExt = CType(LabExt.Clone, String())
			MtermC.LabelNoStar = LabelNoStar
			MtermC.Label = Label
			MtermC.List = List
			If Mag IsNot Nothing Then MtermC.Mag = CType(Mag.Clone, Double())
			If Mean IsNot Nothing Then MtermC.Mean = CType(Mean.Clone, Double())
			MtermC.NumFactors = NumFactors
			MtermC.NumLevels = NumLevels
			MtermC.NumLevelsExt = NumLevelsExt
			MtermC.NumDDiffs = NumDDiffs
			MtermC.NumItems = NumItems
			If Pattern IsNot Nothing Then MtermC.Pattern = CType(Pattern.Clone, Double())
			If PatternExt IsNot Nothing Then MtermC.PatternExt = CType(PatternExt.Clone, Double())
			MtermC.TrmUsed = TrmUsed
			MtermC.TrmMdlF = TrmMdlF
			If VarNum IsNot Nothing Then MtermC.VarNum = CType(VarNum.Clone, Integer())
			MtermC.X1 = X1
			Clone = MtermC

		End Function

	End Structure
	''' <summary>
	''' Test bookkeeping for a term. Clone copies its four Integer arrays with Array.Clone and
	''' copies V1, V2, Level2 and the counts as plain values.
	''' </summary>
	<Serializable()> Public Structure TestInfoType
		Implements System.ICloneable

		Dim BaseId() As Integer
		Dim CType_Renamed() As Integer
		Dim Level2 As Integer
		Dim NumLevels() As Integer
		Dim NumTests As Integer
		Dim NumVars As Integer
		Dim V1 As Integer
		Dim V2 As Integer
		Dim VarId() As Integer
		Public Function Clone() As Object Implements ICloneable.Clone
			Dim TestInfoc As New TestInfoType
			If BaseId IsNot Nothing Then
				TestInfoc.BaseId = CType(BaseId.Clone, Integer())
			End If
			If CType_Renamed IsNot Nothing Then
				TestInfoc.CType_Renamed = CType(CType_Renamed.Clone, Integer())
			End If
			TestInfoc.Level2 = Level2
			If NumLevels IsNot Nothing Then
				TestInfoc.NumLevels = CType(NumLevels.Clone, Integer())
			End If
			TestInfoc.NumTests = NumTests
			TestInfoc.NumVars = NumVars
			TestInfoc.V1 = V1
			TestInfoc.V2 = V2
			If VarId IsNot Nothing Then
				TestInfoc.VarId = CType(VarId.Clone, Integer())
			End If
			Clone = TestInfoc
		End Function

	End Structure
	''' <summary>
	''' Not marked Serializable and has only two Doubles, so assignment gives a full independent
	''' copy.
	''' </summary>
	Public Structure CoordinatePair
		Dim X As Double
		Dim Y As Double
	End Structure
	''' <summary>
	''' Not Serializable and has no Clone. Assignment shares all of its arrays, such as GroupMeans
	''' and Residuals, between the two values.
	''' </summary>
	Public Structure GroupStatistics
		Dim GroupCount As Integer
		Dim GroupMeans() As Double
		Dim GroupSizes() As Integer
		Dim GroupIndex() As Integer
		Dim Rank3 As Integer
		Dim Variances() As Double
		Dim Sums() As Double
		Dim SumsSquared() As Double
		Dim Residuals() As Double
		Dim Weights() As Double
		Dim Totals() As Double
		Dim Minima() As Double
		Dim Maxima() As Double
		Dim Contrasts() As Double
		Dim Estimates() As Double
		Dim StdErrors() As Double
		Dim LowerBounds() As Double
		Dim UpperBounds() As Double
		Dim Expected() As Double
		Dim N1 As Double
		Dim Degrees As Double
		Dim LevelNames() As String
		Dim FactorNames() As String
		Dim Adjusted() As Double
		Dim Unadjusted() As Double
		Dim M1 As Double
		Dim M2 As Double
	End Structure
	''' <summary>
	''' Assignment shares the Sums, Powers, Moments and Cumulants arrays. Only the scalars such as
	''' Shift and Scale are copied.
	''' </summary>
	Public Structure PowerSums
		Dim Count As Integer
		Dim Sums() As Double
		Dim SumsLow() As Double
		Dim SumsHigh() As Double
		Dim Powers() As Double
		Dim Moments() As Double
		Dim Cumulants() As Double
		Dim Alpha As Double
		Dim N1 As Double
		Dim Df As Double
		Dim S1 As Double
		Dim S2 As Double
		Dim Shift As Double
		Dim Scale As Double
	End Structure
	''' <summary>
	''' Wraps one Double array, so an array of ValueArray forms a jagged collection of value lists.
	''' </summary>
	Public Structure ValueArray
		Dim Values() As Double
	End Structure
	''' <summary>
	''' Holds only scalars, so assignment gives a complete copy.
	''' </summary>
	Public Structure SampleSummary
		Dim Mean4 As Double
		Dim N As Double
		Dim SD As Double
	End Structure
	Public Structure RangeStats
		Dim Count As Integer
		Dim Low As Double
		Dim High As Double
		Dim Range As Double
	End Structure
	''' <summary>
	''' Assignment copies the bounds and settings by value, but Breaks and X stay shared arrays.
	''' </summary>
	Public Structure ScaleSpec
		Dim Kind As Integer
		Dim Lower As Double
		Dim Steps As Integer
		Dim Upper As Double
		Dim Precision As Integer
		Dim Offset As Double
		Dim Scale As Double
		Dim Minimum As Double
		Dim Maximum As Double
		Dim Mode As Integer
		Dim Breaks() As Double
		Dim Range As Double
		Dim X() As Double
	End Structure
	''' <summary>
	''' Holds no arrays of its own. Assignment copies its scalar fields, and Spec and Limit are
	''' copied as values of their own types.
	''' </summary>
	Public Structure TestStatistics
		Dim Index1 As Integer
		Dim Alpha As Double
		Dim Index2 As Integer
		Dim Statistic1 As Double
		Dim Count1 As Integer
		Dim Count2 As Integer
		Dim Statistic2 As Double
		Dim N As Double
		Dim M1 As Double
		Dim M2 As Double
		Dim N1 As Double
		Dim Statistic3 As Double
		Dim A As Double
		Dim B As Double
		Dim C As Double
		Dim D As Double
		Dim Coef1 As Double
		Dim Coef2 As Double
		Dim Coef3 As Double
		Dim Coef4 As Double
		Dim Coef5 As Double
		Dim Coef6 As Double
		Dim Coef7 As Double
		Dim Coef8 As Double
		Dim Coef9 As Double
		Dim Coef10 As Double
		Dim Coef11 As Double
		Dim Coef12 As Double
		Dim Coef13 As Double
		Dim Coef14 As Double
		Dim Coef15 As Double
		Dim Coef16 As Double
		Dim Coef17 As Double
		Dim Flag As Integer
		Dim Statistic4 As Double
		Dim Ratio As Double
		Dim Spec As PassStructures.SampleStats
		Dim Index3 As Integer
		Dim Limit As StatModels.ConLimType
		Dim Index4 As Integer
		Dim Statistic5 As Double
	End Structure
	''' <summary>
	''' Embeds six TestStatistics, a ScaleSpec and fifteen ConLimType fields by value, so every
	''' assignment copies all of them. HypothesisList and the arrays inside RangeSpec are shared
	''' rather than copied.
	''' </summary>
	Public Structure AnalysisResults
		Dim Title As String
		Dim Code As Integer
		Dim Subtitle As String
		Dim LimitA As StatModels.ConLimType
		Dim LimitB As StatModels.ConLimType
		Dim LimitC As StatModels.ConLimType
		Dim LimitD As StatModels.ConLimType
		Dim LimitE As StatModels.ConLimType
		Dim LimitF As StatModels.ConLimType
		Dim LimitG As StatModels.ConLimType
		Dim LimitH As StatModels.ConLimType
		Dim LimitI As StatModels.ConLimType
		Dim LimitJ As StatModels.ConLimType
		Dim LimitK As StatModels.ConLimType
		Dim LimitL As StatModels.ConLimType
		Dim LimitM As StatModels.ConLimType
		Dim LimitN As StatModels.ConLimType
		Dim LimitO As StatModels.ConLimType
		Dim StatsFirst As TestStatistics
		Dim StatsSecond As TestStatistics
		Dim RangeSpec As ScaleSpec
		Dim NoteA As String
		Dim NoteB As String
		Dim NoteC As String
		Dim NoteD As String
		Dim Ratio3 As Double
		Dim FTest As PanelModels.EstimateBlock
		Dim ValueA As Double
		Dim ValueB As Double
		Dim ValueC As Double
		Dim ValueD As Double
		Dim ValueE As Double
		Dim ValueF As Double
		Dim ValueG As Double
		Dim ValueH As Double
		Dim ValueI As Double
		Dim ValueJ As Double
		Dim HypothesisList() As StatModels.HypoType
		Dim Count As Integer
		Dim ValueK As Double
		Dim ValueL As Double
		Dim M1 As Double
		Dim M2 As Double
		Dim N As Double
		Dim N1 As Double
		Dim ValueM As Double
		Dim ValueN As Double
		Dim ValueO As Double
		Dim ValueP As Double
		Dim P As Double
		Dim StatsThird As TestStatistics
		Dim StatsFourth As TestStatistics
		Dim StatsFifth As TestStatistics
		Dim StatsSixth As TestStatistics
		Dim ValueQ As Double
		Dim ValueR As Double
		Dim IndexA As Integer
		Dim IndexB As Integer
		Dim IndexC As Integer
		Dim IndexD As Integer
		Dim IndexE As Integer
		Dim IndexF As Integer
		Dim IndexG As Integer
		Dim IndexH As Integer
		Dim IndexI As Integer
		Dim IndexJ As Integer
		Dim IndexK As Integer
		Dim IndexL As Integer
		Dim IndexM As Integer
		Dim IndexN As Integer
		Dim IndexO As Integer
		Dim IndexP As Integer
		Dim IndexQ As Integer
		Dim IndexR As Integer
		Dim IndexS As Integer
		Dim IndexT As Integer
		Dim IndexU As Integer
		Dim IndexV As Integer
		Dim IndexW As Integer
		Dim IndexX As Integer
		Dim Spec As PassStructures.SampleStats
		Dim ValueS As Double
		Dim ValueT As Double
		Dim ValueU As Double
		Dim ValueV As Double
		Dim ValueW As Double
		Dim ValueX As Double
		Dim ValueY As Double
		Dim Hypo2A As PassStructures.Hypo2Type
		Dim Hypo2B As PassStructures.Hypo2Type
		Dim ValueZ As Double
		Dim IndexY As Integer
		Dim ValueAa As Double
	End Structure
	''' <summary>
	''' Row-level arrays with no Clone, so assignment shares all five arrays, including Resid.
	''' </summary>
	<Serializable()> Public Structure MRArrayType
		' ***  Class msi_MRArray.  ***
		Dim Row() As Integer
		Dim RowNM() As Integer
		Dim RowNY() As Integer
		Dim Resid() As Double
		Dim RowUsed() As Integer
	End Structure
	''' <summary>
	''' Many entries, such as Beta and SeBeta, are typed Object. Assigning this structure shares
	''' every array, and Array.Clone on one of the Object arrays would still share the objects
	''' inside it.
	''' </summary>
	<Serializable()> Public Structure MRMatType
		' ***  Class msi_MRMat.  ***
		' ***  Vectors and matrices.   ***
		Dim A() As Double
		Dim Active() As Integer
		Dim AX() As Double
		Dim Axx() As Double
		Dim AxxEv() As Double
		Dim AxxEvC() As Double
		Dim Beta() As Object            'msi_ArithColType
		Dim C() As Double
		Dim Collab() As String
		Dim Corr() As Double
		Dim CorrEv() As Double
		Dim CorrEvC() As Double
		Dim Dfb() As Double
		Dim IncSeqSS() As Object
		Dim InvDiag() As Object         'msi_ArithColType
		Dim Iss() As Integer
		Dim LastSS() As Object
		Dim MaxHold() As Double
		Dim Mean() As Double
		Dim MinHold() As Double
		Dim MuResid() As Double
		Dim PartialCorr() As Object
		Dim SeBeta() As Object          'msi_ArithColType
		Dim SerialCorr() As Object
		Dim SimpleCorr() As Object
		Dim Smpr2() As Object           'msi_ArithColType
		Dim Sqr2() As Object            'msi_ArithColType
		Dim SsResid() As Double
		Dim StdBeta() As Object
		Dim TvBeta() As Double
		Dim TpBeta() As Double
		Dim vif() As Object             'msi_ArithColType
		Dim XX() As Double
		Dim XXI() As Double
	End Structure
	''' <summary>
	''' Holds only Integer counts, so assignment gives a complete copy.
	''' </summary>
	<Serializable()> Public Structure MLCountType
		Dim Validation As Integer

		Dim Filtered As Integer
		Dim FMissing As Integer
		Dim Total As Integer
		Dim Used As Integer
		Dim XMissing As Integer
		Dim YMissing As Integer
	End Structure
End Module
