''' <summary>
''' Declares data records and no procedures. DataPoint and PowerState are small records. ElementData
''' and ModelElement build per-model arrays, with each ModelElement embedding one ElementData.
''' ChartData and ChartOptions are wide records of numbered values, settings and texts that also
''' hold ModelElement profiles, DataPoint arrays and a six-dimensional table. Copying any of them
''' copies its scalars and nested structures, but each array field, including Profiles and X, is
''' shared between copy and original and stays Nothing until allocated.
''' </summary>
Module PowerModels
#Region "Data Structures"

    ''' <summary>
    ''' IsError is an Integer rather than a Boolean. C is a two-dimensional array whose size is
    ''' found only through GetUpperBound on each dimension, since no row or column count is stored
    ''' beside it.
    ''' </summary>
    Structure DataPoint
        Dim C(,) As Double
        Dim ErrorStatement As String
        Dim IsError As Integer
        Dim NumFactors As Integer
        Dim NumGroups As Integer
        Dim NumMeans As Integer
        Dim NumVars As Integer
    End Structure

    ''' <summary>
    ''' All fields are scalars, so a copied PowerState is fully independent of the original.
    ''' SimulationMath2 keeps in F the critical value, in Effect the noncentrality, in NumGroups
    ''' the one-group switch and in UseR the switch that applies GroupSizeRatio (Power = 1 - Beta).
    ''' </summary>
    Structure PowerState
        Dim Alpha As Double
        Dim Beta As Double
        Dim BetaFloor As Double
        Dim DFDen As Double
        Dim DFNum As Double
        Dim Effect As Double
        Dim F As Double
        Dim K As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim NumGroups As Integer
        Dim NumLevels As Integer
        Dim Power As Double
        Dim GroupSizeRatio As Double
        Dim T2 As Double
        Dim UseR As Integer
    End Structure

    ''' <summary>
    ''' Holds thirteen one-dimensional Double arrays, and NumGroups and NumLevels are separate
    ''' Integer counts that nothing here ties to those lengths. Beta and Power are arrays here,
    ''' unlike the scalar fields of those names in PowerState.
    ''' </summary>
    Structure ElementData
        Dim A As Double
        Dim Adjust As Double
        Dim Alpha As Double
        Dim B As Double
        Dim Beta() As Double
        Dim Coefs() As Double
        Dim Contrasts() As Double
        Dim Counts() As Double
        Dim Delta As Double
        Dim DF1() As Double
        Dim DF2() As Double
        Dim Effect As Double
        Dim Lambda As Double
        Dim Means() As Double
        Dim MeanDiffs() As Double
        Dim Mins() As Double
        Dim MaxIters As Integer
        Dim N As Double
        Dim Name As String
        Dim NValues() As Double
        Dim NCP As Double
        Dim NumGroups As Integer
        Dim NumLevels As Integer
        Dim Pct As Double
        Dim PlotFlag As Integer
        Dim PrintFlag As Integer
        Dim Props() As Double
        Dim Power() As Double
        Dim S As Double
        Dim SD As Double
        Dim SigmaM As Double
        Dim SigmaE As Double
        Dim Total As Double
        Dim Weights() As Double
    End Structure

    ''' <summary>
    ''' Coefs and Contrasts are two-dimensional arrays, with NumRows, NumCols and NumContrasts
    ''' stored beside them but not tied to their bounds. Means and Weights here are separate arrays
    ''' from the Means and Weights inside D.
    ''' </summary>
    Structure ModelElement
        Dim Scale As Double
        Dim Coefs(,) As Double
        Dim NumRows As Integer
        Dim NumCols As Integer
        Dim Contrasts(,) As Double
        Dim NumContrasts As Integer
        Dim ContrastKind As Integer
        ''' <summary>
        ''' D embeds a whole ElementData, so copying a ModelElement copies D's scalars but shares
        ''' all thirteen of D's arrays with the original.
        ''' </summary>
        Dim D As ElementData
        Dim Means() As Double
        Dim Sigmas() As Double
        Dim F() As Integer
        Dim Weights() As Double
        Dim NumFactors As Integer
        Dim Label As String
        Dim NumLevels As Integer
    End Structure

    ''' <summary>
    ''' Fields are named by number rather than role, and the numbering has gaps: no Setting39,
    ''' Setting58, Text13, Text14 or Values5 exists here, although ChartOptions numbers its fields
    ''' without gaps.
    ''' </summary>
    Structure ChartData
        Dim A As Double
        Dim Alpha As Double
        Dim Text1 As String
        Dim Text2 As String
        Dim Value1 As Double
        Dim C() As PassStructures.PassChartType
        Dim Values1() As Double
        Dim Setting1 As Integer
        Dim Value2 As Double
        Dim Values2() As Double
        Dim Setting2 As Integer
        Dim Setting3 As Integer
        Dim Setting4 As Integer
        Dim Setting5 As Integer
        Dim Setting6 As Integer
        Dim Setting7 As Integer
        Dim Setting8 As Integer
        Dim Setting9 As Integer
        Dim Setting10 As Integer
        Dim Setting11 As Integer
        Dim Setting12 As Integer
        Dim Dropout As ArrayHelpers.DropoutType
        Dim Value3 As Double
        ''' <summary>
        ''' Table has six dimensions, so its element count is the product of all six extents. Bounds
        ''' of 0 to 4 in each already give 5^6 = 15,625 Doubles, about 125,000 bytes.
        ''' </summary>
        Dim Table(,,,,,) As Double
        Dim Value4 As Double
        Dim Text3 As String
        Dim Value5 As Double
        Dim Setting13 As Integer
        Dim Value6 As Double
        Dim Value7 As Double
        Dim Setting14 As Integer
        Dim Text4 As String
        Dim Setting15 As Integer
        Dim Text5 As String
        Dim Setting16 As Integer
        Dim Setting17 As Integer
        Dim Value8 As Double
        Dim Matrix1(,) As Double
        Dim Settings1() As Integer
        Dim Setting18 As Integer
        Dim Text6 As String
        Dim Text7 As String
        Dim Texts1() As String
        Dim Value9 As Double
        Dim Value10 As Double
        Dim Value11 As Double
        Dim Value12 As Double
        Dim N As Double
        Dim Text8 As String
        Dim Text9 As String
        Dim Text10 As String
        Dim Setting19 As Integer
        Dim Setting20 As Integer
        Dim Setting21 As Integer
        Dim Setting22 As Integer
        Dim Setting23 As Integer
        Dim Setting24 As Integer
        Dim Setting25 As Integer
        Dim Values3() As Double
        Dim Setting26 As Integer
        Dim Value13 As Double
        Dim Setting27 As Integer
        Dim Setting28 As Integer
        Dim Setting29 As Integer
        Dim Setting30 As Integer
        Dim Values4() As Double
        Dim Setting31 As Integer
        Dim Text11 As String
        Dim Setting32 As Integer
        Dim Setting33 As Integer
        Dim Setting34 As Integer
        Dim Setting35 As Integer
        Dim Setting36 As Integer
        Dim Setting37 As Integer
        Dim Setting38 As Integer
        Dim P() As PassStructures.PassPlotType
        Dim K() As Double
        Dim SeriesLength As Integer
        Dim Setting40 As Integer
        Dim Settings2() As Integer
        Dim Text12 As String
        Dim Value14 As Double
        Dim Value15 As Double
        Dim S() As Double
        Dim SeriesStartText As String
        Dim SeriesEndText As String
        Dim SeriesValues() As Double
        Dim Setting41 As Integer
        Dim Setting42 As Integer
        Dim Setting43 As Integer
        Dim Value16 As Double
        Dim Setting44 As Integer
        Dim Setting45 As Integer
        Dim Setting46 As Integer
        Dim Setting47 As Integer
        Dim Setting48 As Integer
        Dim Setting49 As Integer
        Dim Setting50 As Integer
        Dim Setting51 As Integer
        Dim Setting52 As Integer
        Dim Items() As Object
        Dim Setting53 As Integer
        Dim Value17 As Double
        Dim Text15 As String
        Dim Text16 As String
        Dim Text17 As String
        Dim Setting54 As Integer
        Dim Value18 As Double
        Dim Setting55 As Integer
        Dim Value19 As Double
        Dim Setting56 As Integer
        Dim Setting57 As Integer
        Dim SeriesFillMode As Integer
        Dim Values6() As Double
        Dim T2 As Double
        Dim Texts2() As String
        Dim Texts3() As String
        Dim Texts4() As String
        Dim Text18 As String
        Dim Setting59 As Integer
        Dim Values7() As Double
        Dim Text19 As String
        ''' <summary>
        ''' Each Profiles element is a ModelElement structure, so reading Profiles(i) into a local
        ''' variable makes a copy. Changes to the local's scalars reach the array only if the local
        ''' is stored back, whereas assigning Profiles(i).Scale directly updates the element.
        ''' </summary>
        Dim Profiles() As ModelElement
        Dim Setting60 As Integer
        Dim V As Double
        Dim Value20 As Double
        Dim Matrix2(,) As Double
        Dim Setting61 As Integer
        Dim Matrix3(,) As Double
        Dim Setting62 As Integer
        Dim Settings3() As Integer
        Dim Text20 As String
        Dim W() As Double
        Dim Texts5() As String
        ''' <summary>
        ''' X holds DataPoint structures, so the same copy rule applies: X(i).IsError can be set in
        ''' place, but a DataPoint first copied into a local must be written back.
        ''' </summary>
        Dim X() As DataPoint
    End Structure

    ''' <summary>
    ''' Has the same kinds of members as ChartData but numbers them without gaps, for example
    ''' Setting1 to Setting64, Value1 to Value19, Text1 to Text19 and Values1 to Values9. It is a
    ''' distinct type and cannot be assigned to or from a ChartData, so moving data between the two
    ''' means copying field by field.
    ''' </summary>
    Structure ChartOptions
        Dim A As Double
        Dim Text1 As String
        Dim Text2 As String
        Dim C() As PassStructures.PassChartType
        Dim Values1() As Double
        Dim Setting1 As Integer
        Dim Value1 As Double
        Dim Values2() As Double
        Dim Setting2 As Integer
        Dim Setting3 As Integer
        Dim Setting4 As Integer
        Dim Setting5 As Integer
        Dim Setting6 As Integer
        Dim Setting7 As Integer
        Dim Setting8 As Integer
        Dim Setting9 As Integer
        Dim Setting10 As Integer
        Dim Setting11 As Integer
        Dim Setting12 As Integer
        Dim Setting13 As Integer
        Dim Setting14 As Integer
        Dim Setting15 As Integer
        Dim Setting16 As Integer
        Dim Setting17 As Integer
        Dim Value2 As Double
        Dim Table(,,,,,) As Double
        Dim Value3 As Double
        Dim Text3 As String
        Dim Value4 As Double
        Dim Setting18 As Integer
        Dim Value5 As Double
        Dim Value6 As Double
        Dim Setting19 As Integer
        Dim Text4 As String
        Dim Setting20 As Integer
        Dim Text5 As String
        Dim Setting21 As Integer
        Dim Setting22 As Integer
        Dim Value7 As Double
        Dim Values3() As Double
        Dim Settings1() As Integer
        Dim Setting23 As Integer
        Dim Text6 As String
        Dim Text7 As String
        Dim Texts1() As String
        Dim Value8 As Double
        Dim Value9 As Double
        Dim Value10 As Double
        Dim Value11 As Double
        Dim N As Double
        Dim Text8 As String
        Dim Text9 As String
        Dim Dropout As ArrayHelpers.DropoutType
        Dim Setting24 As Integer
        Dim Text10 As String
        Dim Setting25 As Integer
        Dim Setting26 As Integer
        Dim Setting27 As Integer
        Dim Setting28 As Integer
        Dim Setting29 As Integer
        Dim Setting30 As Integer
        Dim Setting31 As Integer
        Dim Values4() As Double
        Dim Setting32 As Integer
        Dim Value12 As Double
        Dim Setting33 As Integer
        Dim Setting34 As Integer
        Dim Setting35 As Integer
        Dim Setting36 As Integer
        Dim Values5() As Double
        Dim Setting37 As Integer
        Dim Text11 As String
        Dim Setting38 As Integer
        Dim Setting39 As Integer
        Dim Setting40 As Integer
        Dim Setting41 As Integer
        Dim Setting42 As Integer
        Dim Setting43 As Integer
        Dim Setting44 As Integer
        Dim P() As PassStructures.PassPlotType
        Dim Values6() As Double
        Dim Setting45 As Integer
        Dim Setting46 As Integer
        Dim Settings2() As Integer
        Dim Text12 As String
        Dim Value13 As Double
        Dim Value14 As Double
        Dim S() As Double
        Dim Text13 As String
        Dim Text14 As String
        Dim Values7() As Double
        Dim Value15 As Double
        Dim Setting47 As Integer
        Dim Setting48 As Integer
        Dim Setting49 As Integer
        Dim Setting50 As Integer
        Dim Setting51 As Integer
        Dim Setting52 As Integer
        Dim Setting53 As Integer
        Dim Setting54 As Integer
        Dim Items() As Object
        Dim Setting55 As Integer
        Dim Value16 As Double
        Dim Text15 As String
        Dim Text16 As String
        Dim Setting56 As Integer
        Dim Value17 As Double
        Dim Setting57 As Integer
        Dim Value18 As Double
        Dim Setting58 As Integer
        Dim Setting59 As Integer
        Dim Setting60 As Integer
        Dim Values8() As Double
        Dim T2 As Double
        Dim Texts2() As String
        Dim Texts3() As String
        Dim Texts4() As String
        Dim Text17 As String
        Dim Setting61 As Integer
        Dim Values9() As Double
        Dim Text18 As String
        Dim Profiles() As ModelElement
        Dim Setting62 As Integer
        Dim V As Double
        Dim Value19 As Double
        Dim Matrix1(,) As Double
        Dim Setting63 As Integer
        Dim Matrix2(,) As Double
        Dim Setting64 As Integer
        Dim Settings3() As Integer
        Dim Text19 As String
        Dim W() As Double
        Dim Texts5() As String
        Dim X() As DataPoint
    End Structure


#End Region

End Module
