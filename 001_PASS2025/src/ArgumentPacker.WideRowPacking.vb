' Each routine pairs every value argument with the integer code that follows it and turns each
' pair into one entry through FormatWithCode. It stores the entries in an Object array at fixed
' positions taken from ConstantTable2.ConstantHashValue. The filled array then goes to
' AppendTableRow together with a PassStructures.HeType record, an optional string and an optional
' integer. PackFieldsToBuffer handles twenty pairs, and PackFieldsToBufferWithRef handles the same
' twenty at the same positions plus one more. Each call builds its own array, and nothing is kept
' between calls.
Imports System.Data.OleDb
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.Drawing
Imports System.Drawing.Drawing2D
Imports GrapeCity.Spreadsheet.Data
Imports GrapeCity.Spreadsheet.Drawing
Imports GrapeCity.Spreadsheet
Imports System.Runtime.InteropServices

Partial Module ArgumentPacker

    ''' <summary>
    ''' Arguments come in value/code pairs, so each value must sit directly before its own code.
    ''' Shifting a code by one pair changes what FormatWithCode receives for that value.
    ''' </summary>
    Public Sub PackFieldsToBuffer(a As Object, b As Integer, d As Object, e As Integer, f As Object, h As Integer, i As Object, j As Integer, k As Object, m As Integer, n As Object, r As Integer, x As Object, y As Integer, [as] As Object, by As Integer, cc As Object, df As Integer, [do] As Object, id As Integer, [if] As Object, [in] As Integer, [is] As Object, mi As Integer, nz As Object, [on] As Integer, [or] As Object, ri As Integer, zi As Object, add As Integer, [and] As Object, [for] As Integer, [get] As Object, grp As Integer, gvs As Object, int As Integer, [let] As Object, msg As Integer, [new] As Object, [not] As Integer, ByRef nza As PassStructures.HeType, Optional nzb As String = "", Optional obj As Integer = 0)

        ' An upper bound of ConstantHashValue(41) - 1 gives ConstantHashValue(41) elements. Every
        ' index used below must be under that length, or the assignment throws
        ' IndexOutOfRangeException. Slots left unassigned reach AppendTableRow as Nothing.
        Dim opts(ConstantTable2.ConstantHashValue(41) - 1) As Object
        ' Each slot gets FormatWithCode of a value and its type code, and the slot positions must match
        ' those in PackFieldsToBufferWithRef.
        opts(ConstantTable2.ConstantHashValue(1)) = FormatWithCode(a, b)
        opts(ConstantTable2.ConstantHashValue(2)) = FormatWithCode(d, e)
        ' Slot order does not follow argument order. The third pair, f with code h, lands at
        ' ConstantHashValue(12), and the fourth pair lands at ConstantHashValue(7).
        opts(ConstantTable2.ConstantHashValue(12)) = FormatWithCode(f, h)
        opts(ConstantTable2.ConstantHashValue(7)) = FormatWithCode(i, j)
        opts(ConstantTable2.ConstantHashValue(15)) = FormatWithCode(k, m)
        opts(ConstantTable2.ConstantHashValue(8)) = FormatWithCode(n, r)
        opts(ConstantTable2.ConstantHashValue(6)) = FormatWithCode(x, y)
        opts(ConstantTable2.ConstantHashValue(24)) = FormatWithCode([as], by)
        opts(ConstantTable2.ConstantHashValue(25)) = FormatWithCode(cc, df)
        opts(ConstantTable2.ConstantHashValue(4)) = FormatWithCode([do], id)
        opts(ConstantTable2.ConstantHashValue(3)) = FormatWithCode([if], [in])

        opts(ConstantTable2.ConstantHashValue(31)) = FormatWithCode([is], mi)
        opts(ConstantTable2.ConstantHashValue(48)) = FormatWithCode(nz, [on])
        opts(ConstantTable2.ConstantHashValue(18)) = FormatWithCode([or], ri)
        opts(ConstantTable2.ConstantHashValue(67)) = FormatWithCode(zi, add)
        opts(ConstantTable2.ConstantHashValue(26)) = FormatWithCode([and], [for])
        opts(ConstantTable2.ConstantHashValue(68)) = FormatWithCode([get], grp)
        opts(ConstantTable2.ConstantHashValue(64)) = FormatWithCode(gvs, int)
        opts(ConstantTable2.ConstantHashValue(121)) = FormatWithCode([let], msg)

        ' If two of these table entries resolve to the same value, the later assignment overwrites
        ' the earlier entry.
        opts(ConstantTable2.ConstantHashValue(65)) = FormatWithCode([new], [not])
        ' nza is ByRef, so whatever AppendTableRow writes into the result record reaches the caller; nzb and
        ' obj are forwarded unchanged, defaulting to "" and 0.
        AppendTableRow(opts, nza, nzb, obj)

    End Sub
    ''' <summary>
    ''' Takes the same twenty pairs as PackFieldsToBuffer plus nza with code nzb. Here nza is a
    ''' plain value, and the HeType record moves to obj.
    ''' </summary>
    Public Sub PackFieldsToBufferWithRef(a As Object, b As Integer, d As Object, e As Integer, f As Object, h As Integer, i As Object, j As Integer, k As Object, m As Integer, n As Object, r As Integer, x As Object, y As Integer, [as] As Object, by As Integer, cc As Object, df As Integer, [do] As Object, id As Integer, [if] As Object, [in] As Integer, [is] As Object, mi As Integer, nz As Object, [on] As Integer, [or] As Object, ri As Integer, zi As Object, add As Integer, [and] As Object, [for] As Integer, [get] As Object, grp As Integer, gvs As Object, int As Integer, [let] As Object, msg As Integer, [new] As Object, [not] As Integer, nza As Object, nzb As Integer, ByRef obj As PassStructures.HeType, Optional opt As String = "", Optional out As Integer = 0)
        ' PackFieldsToBuffer's array has ConstantHashValue(41) elements, so its highest index is
        ' ConstantHashValue(41) - 1. The extra entry at index ConstantHashValue(41) would not fit
        ' there, so this array is sized from ConstantHashValue(120) instead.
        Dim ref(ConstantTable2.ConstantHashValue(120) - 1) As Object
        ref(ConstantTable2.ConstantHashValue(1)) = FormatWithCode(a, b)
        ref(ConstantTable2.ConstantHashValue(2)) = FormatWithCode(d, e)
        ref(ConstantTable2.ConstantHashValue(12)) = FormatWithCode(f, h)
        ref(ConstantTable2.ConstantHashValue(7)) = FormatWithCode(i, j)
        ref(ConstantTable2.ConstantHashValue(15)) = FormatWithCode(k, m)
        ref(ConstantTable2.ConstantHashValue(8)) = FormatWithCode(n, r)
        ref(ConstantTable2.ConstantHashValue(6)) = FormatWithCode(x, y)
        ref(ConstantTable2.ConstantHashValue(24)) = FormatWithCode([as], by)
        ref(ConstantTable2.ConstantHashValue(25)) = FormatWithCode(cc, df)
        ref(ConstantTable2.ConstantHashValue(4)) = FormatWithCode([do], id)
        ref(ConstantTable2.ConstantHashValue(3)) = FormatWithCode([if], [in])

        ref(ConstantTable2.ConstantHashValue(31)) = FormatWithCode([is], mi)
        ref(ConstantTable2.ConstantHashValue(48)) = FormatWithCode(nz, [on])
        ref(ConstantTable2.ConstantHashValue(18)) = FormatWithCode([or], ri)
        ref(ConstantTable2.ConstantHashValue(67)) = FormatWithCode(zi, add)
        ref(ConstantTable2.ConstantHashValue(26)) = FormatWithCode([and], [for])
        ref(ConstantTable2.ConstantHashValue(68)) = FormatWithCode([get], grp)
        ref(ConstantTable2.ConstantHashValue(64)) = FormatWithCode(gvs, int)
        ref(ConstantTable2.ConstantHashValue(121)) = FormatWithCode([let], msg)

        ref(ConstantTable2.ConstantHashValue(65)) = FormatWithCode([new], [not])
        ' Index ConstantHashValue(41) equals the other routine's array length, so this slot exists
        ' only in this array.
        ref(ConstantTable2.ConstantHashValue(41)) = FormatWithCode(nza, nzb)

        ' obj is ByRef, so the result record that AppendTableRow fills comes back to the caller.
        AppendTableRow(ref, obj, opt, out)

    End Sub

End Module
