' Turns an integer message code into display text through nested Select Case lookups, and
' GetMessage is the only member in this part of the module. Each lookup subtracts a base read from
' ConstantTable2.ConstantHashValue and matches the resulting offset to a fixed key, which is
' passed to StringTable.GetString. When an offset misses, its Case Else retries the code against
' the next base. The code is first placed in a band by comparing it with ConstantHashValue(76),
' (77) and (4), and then zero and ConstantHashValue(4) itself are matched exactly. Nothing is
' stored between calls, and any code that no branch accepts comes back as an empty string.
Partial Friend Module ButtonSetLoader

    Public Function GetMessage(ByVal index As Integer) As String

        ' Working copy of the code. index is passed ByVal, so nothing done here could reach the
        ' caller in any case.
        Dim val As Integer
        Dim sss As String = ""

        val = index

        If val > ConstantTable2.ConstantHashValue(76) Then

            ' Splits the upper region in two. Codes above ConstantHashValue(76) and up to and
            ' including ConstantHashValue(77) are looked up here, and codes above
            ' ConstantHashValue(77) go to the Else block.
            If val <= ConstantTable2.ConstantHashValue(77) Then

                ' The first table in this band covers offsets 0 to 5 from ConstantHashValue(338).
                ' For example, ConstantHashValue(338) + 2 gives an offset of 2 and selects key
                ' 2018424. The subtraction is done once, and its result is compared against each
                ' Case in order.
                Select Case val - ConstantTable2.ConstantHashValue(338)
                    Case 0 : sss = StringTable.GetString(2028371)
                    Case 1 : sss = StringTable.GetString(2028513)
                    Case 2 : sss = StringTable.GetString(2018424)
                    Case 3 : sss = StringTable.GetString(2018490)
                    Case 4 : sss = StringTable.GetString(2018543)
                    Case 5 : sss = StringTable.GetString(2018663)
                    ' Only a code whose offset from ConstantHashValue(338) falls outside 0 to 5
                    ' reaches this fallback. If both tables could match the same code, this order
                    ' makes the first table win.
                    Case Else
                        ' Offsets 0 to 11 from ConstantHashValue(158) are listed, and there is no
                        ' further Case Else. A code in this band that misses both tables keeps the
                        ' empty result.
                        Select Case val - ConstantTable2.ConstantHashValue(158)
                            Case 0 : sss = StringTable.GetString(2018779)
                            Case 1 : sss = StringTable.GetString(2018904)
                            Case 2 : sss = StringTable.GetString(2019326)
                            Case 3 : sss = StringTable.GetString(2017362)
                            Case 4 : sss = StringTable.GetString(2017716)
                            Case 5 : sss = StringTable.GetString(2017837)
                            Case 6 : sss = StringTable.GetString(2018031)
                            Case 7 : sss = StringTable.GetString(2018211)
                            Case 8 : sss = StringTable.GetString(2016332)
                            Case 9 : sss = StringTable.GetString(2016617)
                            Case 10 : sss = StringTable.GetString(2016793)
                            Case 11 : sss = StringTable.GetString(2016928)
                        End Select
                End Select

            Else

                Select Case val - ConstantTable2.ConstantHashValue(136)
                    Case 0 : sss = StringTable.GetString(2016962)
                    Case 1 : sss = StringTable.GetString(2017100)
                    Case 2 : sss = StringTable.GetString(2017224)
                    Case 3 : sss = StringTable.GetString(2015298)
                    Case 4 : sss = StringTable.GetString(2015518)
                    Case 5 : sss = StringTable.GetString(2015697)
                    Case 6 : sss = StringTable.GetString(2015865)
                    Case 7 : sss = StringTable.GetString(2015934)
                    Case 8 : sss = StringTable.GetString(2015963)
                    Case 9 : sss = StringTable.GetString(2016133)
                    Case 10 : sss = StringTable.GetString(2022405)
                    Case 11 : sss = StringTable.GetString(2023098)
                    Case 12 : sss = StringTable.GetString(2023264)
                    Case 13 : sss = StringTable.GetString(2023303)
                    Case 14 : sss = StringTable.GetString(2040345)
                    Case 15 : sss = StringTable.GetString(2040557)
                    Case 16 : sss = StringTable.GetString(2047028)
                    Case 17 : sss = StringTable.GetString(2047159)
                    Case 18 : sss = StringTable.GetString(2034273)
                    Case 19 : sss = StringTable.GetString(2034330)
                    Case 20 : sss = StringTable.GetString(2037343)
                    Case 21 : sss = StringTable.GetString(2037393)
                    Case 22 : sss = StringTable.GetString(2037454)
                    Case 23 : sss = StringTable.GetString(2037600)
                    Case 24 : sss = StringTable.GetString(2059757)
                    Case 25 : sss = StringTable.GetString(2059715)
                    Case 26 : sss = StringTable.GetString(2059884)
                    Case 27 : sss = StringTable.GetString(2059842)
                    Case 28 : sss = StringTable.GetString(2060031)
                    Case 29 : sss = StringTable.GetString(2060057)
                    Case 30 : sss = StringTable.GetString(2060107)
                    Case 31 : sss = StringTable.GetString(2060269)
                    Case 32 : sss = StringTable.GetString(2058255)
                    Case 33 : sss = StringTable.GetString(2058493)
                    Case 34 : sss = StringTable.GetString(2058665)
                    Case 35 : sss = StringTable.GetString(2058810)
                    Case 36 : sss = StringTable.GetString(2058948)
                    Case 37 : sss = StringTable.GetString(2057234)
                    Case 38 : sss = StringTable.GetString(2057359)
                    Case 39 : sss = StringTable.GetString(2057598)
                    Case 40 : sss = StringTable.GetString(2057651)
                    Case 41 : sss = StringTable.GetString(2057772)
                    Case 42 : sss = StringTable.GetString(2057742)
                    Case 43 : sss = StringTable.GetString(2057889)
                    Case 44 : sss = StringTable.GetString(2057947)
                    Case 45 : sss = StringTable.GetString(2058086)
                    Case 46 : sss = StringTable.GetString(2058142)
                    Case 47 : sss = StringTable.GetString(2056296)
                    Case 48 : sss = StringTable.GetString(2056412)
                    Case 49 : sss = StringTable.GetString(2063950)
                    Case 50 : sss = StringTable.GetString(2064064)
                    Case 51 : sss = StringTable.GetString(2064137)
                    Case 52 : sss = StringTable.GetString(2064319)
                    Case 53 : sss = StringTable.GetString(2064356)
                    Case 54 : sss = StringTable.GetString(2062475)
                    Case 55 : sss = StringTable.GetString(2062601)
                    Case 56 : sss = StringTable.GetString(2050978)
                    Case 57 : sss = StringTable.GetString(2051039)
                    Case 58 : sss = StringTable.GetString(2049134)
                    Case 59 : sss = StringTable.GetString(2049223)
                    Case 60 : sss = StringTable.GetString(2049398)
                    Case 61 : sss = StringTable.GetString(2049414)
                    Case 62 : sss = StringTable.GetString(2049594)
                    Case 63 : sss = StringTable.GetString(2049660)
                    Case 64 : sss = StringTable.GetString(2049704)
                    Case 65 : sss = StringTable.GetString(2049813)
                    Case 66 : sss = StringTable.GetString(2048461)
                    Case 67 : sss = StringTable.GetString(2048715)
                    Case 68 : sss = StringTable.GetString(2052219)
                    Case 69 : sss = StringTable.GetString(2052752)
                    ' This range is matched on purpose but assigns nothing. Offsets 70 to 99
                    ' therefore return the empty string and, more importantly, never fall through
                    ' to the ConstantHashValue(999) and ConstantHashValue(63) lookups below.
                    ' Removing this line would let those codes reach the later tables.
                    Case 70 To 99
                    ' Listed offsets resume at 100 after the empty range and run up to 109.
                    Case 100 : sss = StringTable.GetString(2052820)
                    Case 101 : sss = StringTable.GetString(2052990)
                    Case 102 : sss = StringTable.GetString(2053018)
                    Case 103 : sss = StringTable.GetString(2072935)
                    Case 104 : sss = StringTable.GetString(2079411)
                    Case 105 : sss = StringTable.GetString(2079530)
                    Case 106 : sss = StringTable.GetString(2079639)
                    Case 107 : sss = StringTable.GetString(2077788)
                    ' Offsets 107 and 108 pass the same key, so both codes show the same text.
                    ' Changing one line leaves the other code unchanged.
                    Case 108 : sss = StringTable.GetString(2077788)
                    Case 109 : sss = StringTable.GetString(2077851)
                    ' Only codes whose offset from ConstantHashValue(136) is negative or above 109
                    ' get here, because offsets 0 to 109 are all claimed by the cases above,
                    ' including the empty range.
                    Case Else

                        ' The second table uses ConstantHashValue(999) as its base and covers
                        ' offsets 0 to 13. For example, ConstantHashValue(999) + 4 selects key
                        ' 2076840.
                        Select Case val - ConstantTable2.ConstantHashValue(999)
                            Case 0 : sss = StringTable.GetString(2078127)
                            Case 1 : sss = StringTable.GetString(2078147)
                            Case 2 : sss = StringTable.GetString(2078509)
                            Case 3 : sss = StringTable.GetString(2078710)
                            Case 4 : sss = StringTable.GetString(2076840)
                            Case 5 : sss = StringTable.GetString(2077004)
                            Case 6 : sss = StringTable.GetString(2067778)
                            Case 7 : sss = StringTable.GetString(2071243)
                            Case 8 : sss = StringTable.GetString(2071505)
                            Case 9 : sss = StringTable.GetString(2069636)
                            Case 10 : sss = StringTable.GetString(2069936)
                            Case 11 : sss = StringTable.GetString(2070199)
                            Case 12 : sss = StringTable.GetString(2070425)
                            ' Offsets 12 and 13 share key 2070425, so these two codes yield
                            ' identical text.
                            Case 13 : sss = StringTable.GetString(2070425)
                            ' Codes missed by both the ConstantHashValue(136) table and the
                            ' ConstantHashValue(999) table are tried one last time below.
                            Case Else

                                ' This is the last lookup, with no Case Else. Offsets from
                                ' ConstantHashValue(63) are listed for 0 to 5, 100 to 107 and 110
                                ' to 241. Any other offset, such as 6 to 99, 108, 109 or a
                                ' negative value, leaves the result empty.
                                Select Case val - ConstantTable2.ConstantHashValue(63)
                                    Case 0 : sss = StringTable.GetString(2068497)
                                    Case 1 : sss = StringTable.GetString(2068760)
                                    Case 2 : sss = StringTable.GetString(2068872)
                                    Case 3 : sss = StringTable.GetString(2069298)
                                    Case 4 : sss = StringTable.GetString(2069407)
                                    Case 5 : sss = StringTable.GetString(2092068)
                                    ' After offset 5 the next listed offset is 100, so codes
                                    ' ConstantHashValue(63) + 6 through + 99 match nothing here.
                                    Case 100 : sss = StringTable.GetString(2090172)
                                    Case 101 : sss = StringTable.GetString(2090202)
                                    Case 102 : sss = StringTable.GetString(2090415)
                                    Case 103 : sss = StringTable.GetString(2090599)
                                    Case 104 : sss = StringTable.GetString(2090714)
                                    Case 105 : sss = StringTable.GetString(2095509)
                                    Case 106 : sss = StringTable.GetString(2095642)
                                    Case 107 : sss = StringTable.GetString(2095683)
                                    ' Offsets 108 and 109 are not listed in this table, so those
                                    ' two codes return the empty string.
                                    Case 110 : sss = StringTable.GetString(2083911)
                                    Case 111 : sss = StringTable.GetString(2084221)
                                    Case 112 : sss = StringTable.GetString(2084337)
                                    Case 113 : sss = StringTable.GetString(2084601)
                                    Case 114 : sss = StringTable.GetString(2084646)
                                    Case 115 : sss = StringTable.GetString(2082934)
                                    Case 116 : sss = StringTable.GetString(2083189)
                                    Case 117 : sss = StringTable.GetString(2083221)
                                    Case 118 : sss = StringTable.GetString(2083445)
                                    Case 119 : sss = StringTable.GetString(2083474)
                                    Case 120 : sss = StringTable.GetString(2083592)
                                    Case 121 : sss = StringTable.GetString(2083752)
                                    Case 122 : sss = StringTable.GetString(2108565)
                                    Case 123 : sss = StringTable.GetString(2108742)
                                    Case 124 : sss = StringTable.GetString(2111517)
                                    Case 125 : sss = StringTable.GetString(2111738)
                                    Case 126 : sss = StringTable.GetString(2111810)
                                    Case 127 : sss = StringTable.GetString(2112027)
                                    Case 128 : sss = StringTable.GetString(2112158)
                                    Case 129 : sss = StringTable.GetString(2112308)
                                    Case 130 : sss = StringTable.GetString(2112347)
                                    Case 131 : sss = StringTable.GetString(2112388)
                                    Case 132 : sss = StringTable.GetString(2112463)
                                    Case 133 : sss = StringTable.GetString(2110699)
                                    Case 134 : sss = StringTable.GetString(2110869)
                                    Case 135 : sss = StringTable.GetString(2111448)
                                    Case 136 : sss = StringTable.GetString(2109572)
                                    Case 137 : sss = StringTable.GetString(2109784)
                                    Case 138 : sss = StringTable.GetString(2109833)
                                    Case 139 : sss = StringTable.GetString(2110015)
                                    Case 140 : sss = StringTable.GetString(2110043)
                                    Case 141 : sss = StringTable.GetString(2110420)
                                    Case 142 : sss = StringTable.GetString(2100414)
                                    Case 143 : sss = StringTable.GetString(2100433)
                                    Case 144 : sss = StringTable.GetString(2100575)
                                    Case 145 : sss = StringTable.GetString(2100728)
                                    Case 146 : sss = StringTable.GetString(2099279)
                                    Case 147 : sss = StringTable.GetString(2099578)
                                    Case 148 : sss = StringTable.GetString(2099885)
                                    Case 149 : sss = StringTable.GetString(2099986)
                                    Case 150 : sss = StringTable.GetString(2098227)
                                    Case 151 : sss = StringTable.GetString(2098999)
                                    Case 152 : sss = StringTable.GetString(2099190)
                                    Case 153 : sss = StringTable.GetString(2097441)
                                    Case 154 : sss = StringTable.GetString(2097775)
                                    ' Uses the same key as offset 152, so offsets 152 and 155
                                    ' return the same text.
                                    Case 155 : sss = StringTable.GetString(2099190)
                                    Case 156 : sss = StringTable.GetString(2098021)
                                    Case 157 : sss = StringTable.GetString(2104378)
                                    Case 158 : sss = StringTable.GetString(2104462)
                                    Case 159 : sss = StringTable.GetString(2104752)
                                    Case 160 : sss = StringTable.GetString(2104772)
                                    Case 161 : sss = StringTable.GetString(2104990)
                                    Case 162 : sss = StringTable.GetString(2105269)
                                    Case 163 : sss = StringTable.GetString(2105217)
                                    Case 164 : sss = StringTable.GetString(2103482)
                                    Case 165 : sss = StringTable.GetString(2103511)
                                    Case 166 : sss = StringTable.GetString(2103577)
                                    Case 167 : sss = StringTable.GetString(2103703)
                                    Case 168 : sss = StringTable.GetString(2103908)
                                    Case 169 : sss = StringTable.GetString(2103981)
                                    Case 170 : sss = StringTable.GetString(2104230)
                                    Case 171 : sss = StringTable.GetString(2102470)
                                    Case 172 : sss = StringTable.GetString(2102539)
                                    Case 173 : sss = StringTable.GetString(2102674)
                                    Case 174 : sss = StringTable.GetString(2102837)
                                    Case 175 : sss = StringTable.GetString(2102941)
                                    Case 176 : sss = StringTable.GetString(2103031)
                                    Case 177 : sss = StringTable.GetString(2103081)
                                    Case 178 : sss = StringTable.GetString(2103225)
                                    Case 179 : sss = StringTable.GetString(2103251)
                                    Case 180 : sss = StringTable.GetString(2101474)
                                    Case 181 : sss = StringTable.GetString(2101759)
                                    Case 182 : sss = StringTable.GetString(2101806)
                                    Case 183 : sss = StringTable.GetString(2101887)
                                    Case 184 : sss = StringTable.GetString(2101946)
                                    ' Uses the same key as offset 168, so offsets 168 and 185 show
                                    ' identical text.
                                    Case 185 : sss = StringTable.GetString(2103908)
                                    Case 186 : sss = StringTable.GetString(2101897)
                                    Case 187 : sss = StringTable.GetString(2101971)
                                    Case 188 : sss = StringTable.GetString(2124337)
                                    Case 189 : sss = StringTable.GetString(2124435)
                                    Case 190 : sss = StringTable.GetString(2124798)
                                    Case 191 : sss = StringTable.GetString(2122842)
                                    Case 192 : sss = StringTable.GetString(2122891)
                                    Case 193 : sss = StringTable.GetString(2123035)
                                    Case 194 : sss = StringTable.GetString(2123255)
                                    Case 195 : sss = StringTable.GetString(2123438)
                                    Case 196 : sss = StringTable.GetString(2123561)
                                    Case 197 : sss = StringTable.GetString(2128897)
                                    Case 198 : sss = StringTable.GetString(2129428)
                                    Case 199 : sss = StringTable.GetString(2129743)
                                    Case 200 : sss = StringTable.GetString(2128062)
                                    Case 201 : sss = StringTable.GetString(2127624)
                                    Case 202 : sss = StringTable.GetString(2127750)
                                    Case 203 : sss = StringTable.GetString(2126034)
                                    Case 204 : sss = StringTable.GetString(2126330)
                                    Case 205 : sss = StringTable.GetString(2131773)
                                    Case 206 : sss = StringTable.GetString(2131915)
                                    Case 207 : sss = StringTable.GetString(2130213)
                                    Case 208 : sss = StringTable.GetString(2130494)
                                    Case 209 : sss = StringTable.GetString(2156839)
                                    Case 210 : sss = StringTable.GetString(2148174)
                                    Case 211 : sss = StringTable.GetString(2146379)
                                    Case 212 : sss = StringTable.GetString(2146446)
                                    Case 213 : sss = StringTable.GetString(2146574)
                                    Case 214 : sss = StringTable.GetString(2146637)
                                    Case 215 : sss = StringTable.GetString(2146996)
                                    Case 216 : sss = StringTable.GetString(2147204)
                                    Case 217 : sss = StringTable.GetString(2174696)
                                    Case 218 : sss = StringTable.GetString(2174833)
                                    Case 219 : sss = StringTable.GetString(2174895)
                                    Case 220 : sss = StringTable.GetString(2172938)
                                    Case 221 : sss = StringTable.GetString(2173071)
                                    Case 222 : sss = StringTable.GetString(2173185)
                                    Case 223 : sss = StringTable.GetString(2173437)
                                    Case 224 : sss = StringTable.GetString(2173511)
                                    Case 225 : sss = StringTable.GetString(2173636)
                                    Case 226 : sss = StringTable.GetString(2173907)
                                    Case 227 : sss = StringTable.GetString(2172126)
                                    Case 228 : sss = StringTable.GetString(2172293)
                                    Case 229 : sss = StringTable.GetString(2172543)
                                    ' Repeats the key used for offset 228, so offsets 228 and 230
                                    ' give the same text.
                                    Case 230 : sss = StringTable.GetString(2172293)
                                    Case 231 : sss = StringTable.GetString(2172925)
                                    Case 232 : sss = StringTable.GetString(2170974)
                                    Case 233 : sss = StringTable.GetString(2171074)
                                    Case 234 : sss = StringTable.GetString(2171359)
                                    Case 235 : sss = StringTable.GetString(2171394)
                                    Case 236 : sss = StringTable.GetString(2165233)
                                    Case 237 : sss = StringTable.GetString(2169106)
                                    Case 238 : sss = StringTable.GetString(2169159)
                                    Case 239 : sss = StringTable.GetString(2169303)
                                    Case 240 : sss = StringTable.GetString(2191256)
                                    ' Offset 241 is the highest code handled in this table.
                                    ' Anything beyond it returns the empty string.
                                    Case 241 : sss = StringTable.GetString(2189317)
                                End Select

                        End Select

                End Select

            End If

        ElseIf val > ConstantTable2.ConstantHashValue(4) Then

            ' This band holds codes above ConstantHashValue(4) and no greater than
            ' ConstantHashValue(76), since larger codes took the first branch. Offsets 0 to 3 from
            ' ConstantHashValue(32) are looked up directly. For example, ConstantHashValue(32) + 1
            ' selects key 2027449.
            Select Case val - ConstantTable2.ConstantHashValue(32)
                Case 0 : sss = StringTable.GetString(2027257)
                Case 1 : sss = StringTable.GetString(2027449)
                Case 2 : sss = StringTable.GetString(2025611)
                Case 3 : sss = StringTable.GetString(2025879)
                ' A code in this band that is not one of the four listed offsets gets two
                ' exact-value checks. Any other code keeps the empty result.
                Case Else
                    ' This is an exact match rather than an offset, so only the single value
                    ' ConstantHashValue(149) returns key 2026036.
                    If val = ConstantTable2.ConstantHashValue(149) Then
                        sss = StringTable.GetString(2026036)
                    ElseIf val = ConstantTable2.ConstantHashValue(76) Then
                        sss = StringTable.GetString(2028346)
                    End If
            End Select

        ElseIf val = 0 Then

            ' This test is reached only for codes no greater than ConstantHashValue(4). If that
            ' constant were negative, a zero code would fall into the band above and be looked up
            ' there instead of here.
            sss = StringTable.GetString(2026944)

        ElseIf val = ConstantTable2.ConstantHashValue(4) Then

            ' The zero test comes first. If ConstantHashValue(4) were zero, the zero branch would
            ' win, and this key would never be returned.
            sss = StringTable.GetString(2027059)

        End If

        ' This is the single exit point. The result is whatever the one matching branch assigned,
        ' or the initial empty string when no branch matched.
        Return sss

    End Function

End Module
