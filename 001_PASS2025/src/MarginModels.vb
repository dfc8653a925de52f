' Defines two records and no procedures. MarginData is a wide record of numbered Double fields
' with a few Integer settings, three strings, the array Values and the attributed array Samples.
' GroupPoint pairs an Integer group with an x and y pair of Doubles.
Imports System.Math

Module MarginModels

#Region "Non-Inferiority Type"

    Structure MarginData
        Dim Value1 As Double
        Dim Value2 As Double
        Dim Text1 As String
        Dim Value3 As Double
        Dim Value4 As Double
        Dim Value5 As Double
        Dim Value6 As Double
        Dim Value7 As Double
        Dim Value8 As Double
        Dim Value9 As Double
        Dim Value10 As Double
        Dim Value11 As Double
        Dim Value12 As Double
        Dim Value13 As Double
        Dim Value14 As Double
        Dim Value15 As Double
        Dim Value16 As Double
        Dim Text2 As String
        Dim Value17 As Double
        Dim Value18 As Double
        Dim Value19 As Double
        Dim Value20 As Double
        Dim Value21 As Double
        Dim Value22 As Double
        Dim Value23 As Double
        Dim Value24 As Double
        Dim Value25 As Double
        Dim Value26 As Double
        Dim Value27 As Double
        Dim Value28 As Double
        Dim Value29 As Double
        Dim Value30 As Double
        Dim Value31 As Double
        Dim Value32 As Double
        Dim Value33 As Double
        Dim Value34 As Double
        Dim Value35 As Double
        Dim Value36 As Double
        Dim Value37 As Double
        Dim Value38 As Double
        Dim Value39 As Double
        Dim Setting1 As Integer
        Dim Value40 As Double
        Dim Setting2 As Integer
        Dim Setting3 As Integer
        ''' <summary>
        ''' Values has no count field beside it, so its length is that of whatever array is
        ''' assigned, and it is Nothing in a default MarginData.
        ''' </summary>
        Dim Values() As Double
        Dim Range As Double
        Dim Value41 As Double
        Dim Value42 As Double
        Dim Value43 As Double
        Dim SD As Double
        Dim Value44 As Double
        Dim Value45 As Double
        Dim Value46 As Double
        Dim Value47 As Double
        Dim Value48 As Double
        Dim Value49 As Double
        Dim Value50 As Double
        ''' <summary>
        ''' VBFixedArray(6) fixes this array at bounds 0 to 6, seven elements, for VB file I/O such
        ''' as FilePut and FileGet. It allocates nothing, so Samples stays Nothing until assigned or
        ''' ReDim'd.
        ''' </summary>
        <VBFixedArray(6)> Dim Samples() As LinearModelTypes.SampleSummary
        Dim Value51 As Double
        Dim Value52 As Double
        Dim Value53 As Double
        Dim Value54 As Double
        Dim Value55 As Double
        Dim Value56 As Double
        Dim Text3 As String
    End Structure

    ''' <summary>
    ''' All fields are scalars, so a copied GroupPoint is independent of its source.
    ''' </summary>
    Structure GroupPoint
        Dim G As Integer
        Dim X As Double
        Dim Y As Double
    End Structure

#End Region

End Module
