Friend Module AltHypoResolver

    ''' <summary>
    ''' Sets nq.AltHypoDirection from nq.AltHypo, nq.asak and nq.asap. Any other nq.AltHypo value leaves nq.AltHypoDirection as it
    ''' was.
    ''' </summary>
    Public Sub ResolveAltHypoDirection(ByVal NumberGroupsAlt As Integer(), _
        ByVal hah2 As Double(), _
        ByVal Lah2 As Double(), _
        ByRef nq As PassStructures.EquivalenceInputSet)

        Select Case CInt(nq.AltHypo)
            Case ConstantTable2.ConstantHashValue(1)
                Select Case nq.asak
                    Case ConstantTable2.ConstantHashValue(1)
                        If nq.asap = ConstantTable2.ConstantHashValue(1) Then
                            nq.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypoDirection2)
                        Else
                            nq.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypoDirection2)
                        End If
                    Case Else
                        ' Every pair of Lah2 and hah2 entries is visited, and each call receives
                        ' the previous nq.AltHypoDirection, so the result depends on that order. Visiting
                        ' stops early once the table entry 12 result appears.
                        For i As Integer = ConstantTable2.ConstantHashValue(1) To NumberGroupsAlt(ConstantTable2.ConstantHashValue(2))
                            For Totn4t1 As Integer = ConstantTable2.ConstantHashValue(1) To NumberGroupsAlt(ConstantTable2.ConstantHashValue(1))
                                nq.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(hah2(Totn4t1), Lah2(i), nq.AltHypoDirection)
                                If CInt(nq.AltHypoDirection) = ConstantTable2.ConstantHashValue(12) Then Exit Sub
                            Next Totn4t1
                        Next i
                End Select
            Case ConstantTable2.ConstantHashValue(2)
                nq.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._AltHypoDirection2)
        End Select

    End Sub
End Module
