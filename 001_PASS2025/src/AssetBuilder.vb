''' <summary>
''' Builds a colour table in the shared PaletteColors and a classification of its indices in the
''' shared TileMap. InitPalette writes in stages, and their order decides which colour wins at a
''' slot: block ramps, six two-channel ramps, a grey run, a permutation of chosen slots read from a
''' snapshot, then fixed colours that override earlier writes. BuildTileMap never reads a colour. It
''' gives each index a group, family and shade from Select Case lists, then derives per-family
''' counts, a family-by-shade index table and four ascending group lists. Neither routine reads what
''' the other writes, so either may run first, but they agree only while those lists track the slots
''' InitPalette fills.
''' </summary>
Module AssetBuilder

    ''' <summary>
    ''' Fills PaletteColors by index in three stages: generated ramps first, then a reordering of some
    ''' indices from a snapshot, then fixed colours at set indices. BuildTileMap classifies colours
    ''' purely by these indices, so moving a colour here means changing its Case lists there as
    ''' well.
    ''' </summary>
    Public Sub InitPalette()

        ' Write cursor into PaletteColors. Each stage resets it to its own base index and moves it
        ' up by entry 1 per colour, so after a loop it sits at the base plus entry 1 times the
        ' number of colours written. It is reused later as the counter of the snapshot copy.
        Dim cGrad As Integer
        ' Channel value for the six two-channel ramps and the grey run. It is also what ends each
        ' of those loops: every Loop Until compares condp, never cGrad, with the limit, so a run's
        ' length comes only from condp's start, step and limit.
        Dim condp As Integer
        ' Outer value of the block stage. It is a colour component in every block write and also
        ' the counter that ends the outer loop, so changing its start or step changes both the
        ' colours and how many slots each block gets.
        Dim condg As Integer
        ' Inner value of the block stage. It is read only on the one outer pass that takes the
        ' inner branch, where it fills the channels that condg does not.
        Dim condi As Integer

        ' TileMap is shared with BuildTileMap, which sets .TopColorIndex from the same table entry. Here .TopColorIndex
        ' bounds the snapshot used by the reordering.
        With TileMap

            ' Creazione blocco in 3 dimensioni
            .TopColorIndex = ConstantTable2.ConstantHashValue(71)
            ' Base of the block stage. All six block offsets are added to this running cursor, so
            ' the colour with no offset lands at the cursor itself and the other five land at
            ' fixed distances from it.
            cGrad = ConstantTable2.ConstantHashValue(0)
            ' With start s, step d and limit L, the outer loop runs floor((L - s) / d) + 1 times
            ' when s is at most L. For example, s 1, d 2 and L 9 give passes for 1, 3, 5, 7 and 9,
            ' and the loop stops once condg becomes 11. The step entry must be positive, or condg
            ' never passes the limit and the loop does not end.
            condg = ConstantTable2.ConstantHashValue(91)
            ' Do ... Loop Until tests at the end, so the body runs at least once even if the start
            ' value already exceeds the limit.
            Do
                ' Only when condg reaches this one value does the inner loop run. It writes a
                ' whole run of mixed colours into each block and advances cGrad once per inner
                ' step. Every other condg value writes one colour per block, so changing this
                ' value shifts every index written after it.
                If condg = ConstantTable2.ConstantHashValue(953) Then
                    ' The value tested by the If is the same entry as the outer loop's limit. So
                    ' this branch can be taken only on the last outer pass, and only when the
                    ' start plus a whole number of steps lands exactly on the limit. If it never
                    ' lands there, the inner loop never runs and every pass takes the
                    ' single-colour branch.
                    condi = ConstantTable2.ConstantHashValue(0)
                    Do
                        ' Each step writes six colours at cGrad plus six fixed offsets, while
                        ' cGrad advances by only one step. The six blocks stay apart only while
                        ' each gap between offsets is larger than the total advance of cGrad. A
                        ' smaller gap lets a later block overwrite an earlier one.
                        PaletteColors(cGrad + ConstantTable2.ConstantHashValue(16)) = RGB(condi, condi, condg)
                        PaletteColors(cGrad + ConstantTable2.ConstantHashValue(258)) = RGB(condi, condg, condi)
                        ' Together with the two writes above and the three below, these six writes
                        ' cover every way of putting condg in one or two channels and condi in the
                        ' rest. At the bare cursor, condg fills red alone, which is the same
                        ' pattern the other branch uses at that offset, so each block keeps one
                        ' channel pattern in both branches.
                        PaletteColors(cGrad) = RGB(condg, condi, condi)
                        PaletteColors(cGrad + ConstantTable2.ConstantHashValue(30)) = RGB(condg, condg, condi)
                        PaletteColors(cGrad + ConstantTable2.ConstantHashValue(309)) = RGB(condg, condi, condg)
                        PaletteColors(cGrad + ConstantTable2.ConstantHashValue(644)) = RGB(condi, condg, condg)
                        ' The cursor grows by one step per inner pass, so the inner branch adds as
                        ' many slots to each block as the inner loop has passes. No outer pass
                        ' runs after it, because the branch can only occur on the last one.
                        cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                        ' condi uses the same step and limit entries as condg, so the inner loop's
                        ' pass count follows the same floor((L - s) / d) + 1 rule, with entry 0 as
                        ' its start s. Its colours all carry the limit value in their condg
                        ' channels, because condg equals the limit on that pass.
                        condi = condi + ConstantTable2.ConstantHashValue(112)
                    Loop Until condi > ConstantTable2.ConstantHashValue(953)
                Else
                    ' The two channels not set from condg take the same table value that starts
                    ' cGrad and condi.
                    PaletteColors(cGrad + ConstantTable2.ConstantHashValue(16)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), condg)
                    PaletteColors(cGrad + ConstantTable2.ConstantHashValue(258)) = RGB(ConstantTable2.ConstantHashValue(0), condg, ConstantTable2.ConstantHashValue(0))
                    ' The other branch puts condg in red alone at this same offset, so a block
                    ' never switches pattern between one kind of pass and the other.
                    PaletteColors(cGrad) = RGB(condg, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    PaletteColors(cGrad + ConstantTable2.ConstantHashValue(30)) = RGB(condg, condg, ConstantTable2.ConstantHashValue(0))
                    PaletteColors(cGrad + ConstantTable2.ConstantHashValue(309)) = RGB(condg, ConstantTable2.ConstantHashValue(0), condg)
                    PaletteColors(cGrad + ConstantTable2.ConstantHashValue(644)) = RGB(ConstantTable2.ConstantHashValue(0), condg, condg)
                    ' One slot per block per outer pass in this branch. On the pass that takes the
                    ' inner branch, this advance does not happen; the inner loop's own per-pass
                    ' advance takes its place.
                    cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                End If
                ' condg changes only here, after the If, so the value tested and the value written
                ' in all six channels are the same for the whole pass.
                condg = condg + ConstantTable2.ConstantHashValue(112)
            Loop Until condg > ConstantTable2.ConstantHashValue(953)

            ' Each of the six ramps below fills a contiguous run starting at its own index, one
            ' entry per step of condp. The runs must not overlap each other or the grey run, or
            ' the later loop's colours win.
            cGrad = ConstantTable2.ConstantHashValue(335) : condp = ConstantTable2.ConstantHashValue(9)
            ' All six ramps share condp's start, step and limit entries, so each writes the same
            ' number of colours: floor((L - s) / d) + 1 for a start s at or below the limit L.
            ' Changing one of those entries resizes all six runs at once and moves the last slot
            ' each run touches.
            Do
                ' The third channel is derived from condp as (condp + step) * factor - step. Per
                ' entry it moves by the factor times condp's step. Both it and condp must stay
                ' within RGB's 0 to 255 channel range.
                PaletteColors(cGrad) = RGB(condp, ConstantTable2.ConstantHashValue(0), (condp + ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(1))
                ' The slot index moves by entry 1 while the channel moves by entry 26, so a run's
                ' length and its colour spacing can be tuned apart. Nothing compares cGrad with
                ' the next run's base.
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                condp = condp + ConstantTable2.ConstantHashValue(26)
            Loop Until condp > ConstantTable2.ConstantHashValue(1884)
            ' Second ramp: condp fills green and the derived value fills blue. Across the six
            ' ramps, condp and the derived value take each ordered pair of channels exactly once,
            ' with the remaining channel held at entry 0.
            cGrad = ConstantTable2.ConstantHashValue(46) : condp = ConstantTable2.ConstantHashValue(9)
            Do
                ' The largest derived value comes from the last condp, which is at most the limit
                ' L. So (L + a) × b − a, where a is the entry 1 value and b the entry 2 value,
                ' bounds every value this ramp writes into its derived channel.
                PaletteColors(cGrad) = RGB(ConstantTable2.ConstantHashValue(0), condp, (condp + ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(1))
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                condp = condp + ConstantTable2.ConstantHashValue(26)
            Loop Until condp > ConstantTable2.ConstantHashValue(1884)
            ' Third ramp uses the second ramp's two channels with the roles swapped: condp now
            ' fills blue and the derived value fills green.
            cGrad = ConstantTable2.ConstantHashValue(89) : condp = ConstantTable2.ConstantHashValue(9)
            Do
                PaletteColors(cGrad) = RGB(ConstantTable2.ConstantHashValue(0), (condp + ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(1), condp)
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                condp = condp + ConstantTable2.ConstantHashValue(26)
            Loop Until condp > ConstantTable2.ConstantHashValue(1884)
            ' Fourth ramp: condp in red, derived value in green. The fifth reverses these roles on
            ' the same two channels, just as the sixth reverses the first on red and blue.
            cGrad = ConstantTable2.ConstantHashValue(213) : condp = ConstantTable2.ConstantHashValue(9)
            Do
                PaletteColors(cGrad) = RGB(condp, (condp + ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0))
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                condp = condp + ConstantTable2.ConstantHashValue(26)
            Loop Until condp > ConstantTable2.ConstantHashValue(1884)
            ' Fifth ramp: the derived value in red and condp in green, the mirror of the fourth.
            cGrad = ConstantTable2.ConstantHashValue(18) : condp = ConstantTable2.ConstantHashValue(9)
            Do
                PaletteColors(cGrad) = RGB((condp + ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(1), condp, ConstantTable2.ConstantHashValue(0))
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                condp = condp + ConstantTable2.ConstantHashValue(26)
            Loop Until condp > ConstantTable2.ConstantHashValue(1884)
            ' Sixth ramp: the derived value in red and condp in blue, the mirror of the first.
            cGrad = ConstantTable2.ConstantHashValue(59) : condp = ConstantTable2.ConstantHashValue(9)
            Do
                PaletteColors(cGrad) = RGB((condp + ConstantTable2.ConstantHashValue(1)) * ConstantTable2.ConstantHashValue(2) - ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), condp)
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                condp = condp + ConstantTable2.ConstantHashValue(26)
            Loop Until condp > ConstantTable2.ConstantHashValue(1884)
            ' All three channels equal condp, so this run holds only greys.
            cGrad = ConstantTable2.ConstantHashValue(526) : condp = ConstantTable2.ConstantHashValue(0)
            Do
                ' RGB stores red in the low byte, green in the next and blue in the third. So each
                ' grey here equals condp × 65793, that is condp + condp × 256 + condp × 65536.
                PaletteColors(cGrad) = RGB(condp, condp, condp)
                cGrad = cGrad + ConstantTable2.ConstantHashValue(1)
                ' The grey run has its own start and step but the same limit entry as the block
                ' stage. With a start at or below that limit, the last grey written has a channel
                ' value no larger than the limit.
                condp = condp + ConstantTable2.ConstantHashValue(65)
            Loop Until condp > ConstantTable2.ConstantHashValue(953)
            ' Written after the grey run, so if this index lies inside that run it replaces the
            ' grey stored there.
            PaletteColors(ConstantTable2.ConstantHashValue(678)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))

            ' Swap
            Dim ss(0 To .TopColorIndex)
            ' Snapshot of PaletteColors from the start index through .TopColorIndex, taken before any move. ss is
            ' sized from .TopColorIndex, so every ss index read below must be at most .TopColorIndex, or the read
            ' throws IndexOutOfRangeException. Declared without a type, ss holds each colour as an
            ' Object.
            For cGrad = ConstantTable2.ConstantHashValue(0) To .TopColorIndex : ss(cGrad) = PaletteColors(cGrad) : Next

            ' Every read in this block comes from the snapshot ss, not from PaletteColors. A colour moved
            ' early is therefore still read at its old place by later moves. Reading PaletteColors here
            ' instead would copy colours that were already overwritten.
            PaletteColors(ConstantTable2.ConstantHashValue(0)) = ss(ConstantTable2.ConstantHashValue(526))

            ' Because every source is ss, the moves form closed cycles over the slots they touch,
            ' provided the entries give distinct indices. Following one: the slot from entry 1
            ' gets entry 104's old colour, 104 gets 24's, 24 gets 53's, 53 gets 48's, 48 gets
            ' 833's, 833 gets 3's, 3 gets 98's, 98 gets 6's, 6 gets 62's, 62 gets 18's, 18 gets
            ' 113's, and 113 gets 1's. That is a twelve-slot rotation.
            PaletteColors(ConstantTable2.ConstantHashValue(1)) = ss(ConstantTable2.ConstantHashValue(104))
            ' Starts a nine-slot cycle: 2 takes 103's old colour, 103 takes 12's, 12 takes 204's,
            ' 204 takes 15's, 15 takes 215's, 215 takes 4's, 4 takes 90's, 90 takes 7's, and 7
            ' takes 2's.
            PaletteColors(ConstantTable2.ConstantHashValue(2)) = ss(ConstantTable2.ConstantHashValue(103))
            PaletteColors(ConstantTable2.ConstantHashValue(12)) = ss(ConstantTable2.ConstantHashValue(204))
            PaletteColors(ConstantTable2.ConstantHashValue(7)) = ss(ConstantTable2.ConstantHashValue(2))
            PaletteColors(ConstantTable2.ConstantHashValue(15)) = ss(ConstantTable2.ConstantHashValue(215))

            PaletteColors(ConstantTable2.ConstantHashValue(8)) = ss(ConstantTable2.ConstantHashValue(107))
            PaletteColors(ConstantTable2.ConstantHashValue(6)) = ss(ConstantTable2.ConstantHashValue(62))
            PaletteColors(ConstantTable2.ConstantHashValue(24)) = ss(ConstantTable2.ConstantHashValue(53))
            ' The slots from entries 25 and 17 exchange colours with each other, as do the slots
            ' from entries 67 and 678. These two pairs are the only two-slot swaps in the block.
            PaletteColors(ConstantTable2.ConstantHashValue(25)) = ss(ConstantTable2.ConstantHashValue(17))
            PaletteColors(ConstantTable2.ConstantHashValue(4)) = ss(ConstantTable2.ConstantHashValue(90))

            PaletteColors(ConstantTable2.ConstantHashValue(3)) = ss(ConstantTable2.ConstantHashValue(98))
            PaletteColors(ConstantTable2.ConstantHashValue(31)) = ss(ConstantTable2.ConstantHashValue(8))
            PaletteColors(ConstantTable2.ConstantHashValue(48)) = ss(ConstantTable2.ConstantHashValue(833))
            PaletteColors(ConstantTable2.ConstantHashValue(18)) = ss(ConstantTable2.ConstantHashValue(113))
            ' The colour written to slot 678 just before the snapshot ends up here, in slot 67,
            ' while slot 678 receives slot 67's old colour. No fixed write after the moves targets
            ' entry 67 or 678, so both results stand.
            PaletteColors(ConstantTable2.ConstantHashValue(67)) = ss(ConstantTable2.ConstantHashValue(678))

            ' Closes the five-slot cycle that begins at slot 0: 0 took 526's old colour, 526 takes
            ' 31's, 31 takes 8's, 8 takes 107's, and 107 takes 0's.
            PaletteColors(ConstantTable2.ConstantHashValue(107)) = ss(ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(113)) = ss(ConstantTable2.ConstantHashValue(1))
            ' Slot 7 is also assigned from ss at entry 2 earlier in this block. Both writes read
            ' the snapshot, so if one is changed and the other is not, whichever comes later wins.
            PaletteColors(ConstantTable2.ConstantHashValue(7)) = ss(ConstantTable2.ConstantHashValue(2))
            PaletteColors(ConstantTable2.ConstantHashValue(103)) = ss(ConstantTable2.ConstantHashValue(12))
            PaletteColors(ConstantTable2.ConstantHashValue(90)) = ss(ConstantTable2.ConstantHashValue(7))

            ' Since every source is ss, the lines in this block can be put in any order without
            ' changing the result, except where two lines write the same slot.
            PaletteColors(ConstantTable2.ConstantHashValue(204)) = ss(ConstantTable2.ConstantHashValue(15))
            PaletteColors(ConstantTable2.ConstantHashValue(31)) = ss(ConstantTable2.ConstantHashValue(8))
            PaletteColors(ConstantTable2.ConstantHashValue(98)) = ss(ConstantTable2.ConstantHashValue(6))
            PaletteColors(ConstantTable2.ConstantHashValue(104)) = ss(ConstantTable2.ConstantHashValue(24))
            PaletteColors(ConstantTable2.ConstantHashValue(17)) = ss(ConstantTable2.ConstantHashValue(25))

            PaletteColors(ConstantTable2.ConstantHashValue(215)) = ss(ConstantTable2.ConstantHashValue(4))
            PaletteColors(ConstantTable2.ConstantHashValue(833)) = ss(ConstantTable2.ConstantHashValue(3))
            PaletteColors(ConstantTable2.ConstantHashValue(526)) = ss(ConstantTable2.ConstantHashValue(31))
            PaletteColors(ConstantTable2.ConstantHashValue(53)) = ss(ConstantTable2.ConstantHashValue(48))
            PaletteColors(ConstantTable2.ConstantHashValue(62)) = ss(ConstantTable2.ConstantHashValue(18))

            PaletteColors(ConstantTable2.ConstantHashValue(678)) = ss(ConstantTable2.ConstantHashValue(67))
            ' The fixed colours from here on are written after the reordering, so they override
            ' whatever the moves left at those indices. Placing them above the snapshot would let
            ' the moves copy or overwrite them instead.
            PaletteColors(ConstantTable2.ConstantHashValue(2773)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(1884))
            ' The first twelve fixed writes, from slot 2773 through slot 2038, are each the last
            ' index named in one of BuildTileMap's twelve family Cases from family 8 to family 68,
            ' in the same order. So each of these slots joins a ramp family rather than a
            ' fixed-colour family.
            PaletteColors(ConstantTable2.ConstantHashValue(3175)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(507))
            PaletteColors(ConstantTable2.ConstantHashValue(507)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(1884))
            ' This triple of entries also fills the slots from entries 3175 and 1184, and the slot
            ' from 507 repeats 2773's triple. These slots cannot be told apart by colour;
            ' BuildTileMap separates them only by index.
            PaletteColors(ConstantTable2.ConstantHashValue(2060)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(507))

            PaletteColors(ConstantTable2.ConstantHashValue(1184)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(507))
            PaletteColors(ConstantTable2.ConstantHashValue(2059)) = RGB(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(507))
            PaletteColors(ConstantTable2.ConstantHashValue(2043)) = RGB(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1543))
            PaletteColors(ConstantTable2.ConstantHashValue(265)) = RGB(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(3197)) = RGB(ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(953))

            PaletteColors(ConstantTable2.ConstantHashValue(3173)) = RGB(ConstantTable2.ConstantHashValue(1543), ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(887)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(2038)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(507), ConstantTable2.ConstantHashValue(1543))
            ' The slot from entry 364 gets one entry in all three channels. BuildTileMap names
            ' this index in the family-64 Case, the one that also holds the literal index 0 and
            ' index 67.
            PaletteColors(ConstantTable2.ConstantHashValue(364)) = RGB(ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189))
            ' After the moves, the slots from entries 67, 953 and 71 all hold this same triple: 67
            ' through the reordering of the write made before the snapshot, and 71 through the
            ' last write below.
            PaletteColors(ConstantTable2.ConstantHashValue(953)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))

            ' Every index named in BuildTileMap's first four family Cases, for families 1, 2, 12
            ' and 7 with fifteen indices each, gets a fixed colour somewhere in this block. Adding
            ' or removing a write here therefore means editing those lists as well.
            PaletteColors(ConstantTable2.ConstantHashValue(156)) = RGB(ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(360))
            PaletteColors(ConstantTable2.ConstantHashValue(2774)) = RGB(ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(80))
            PaletteColors(ConstantTable2.ConstantHashValue(2226)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(2045)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(476)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953))

            PaletteColors(ConstantTable2.ConstantHashValue(2821)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730))
            PaletteColors(ConstantTable2.ConstantHashValue(2046)) = RGB(ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(80))
            PaletteColors(ConstantTable2.ConstantHashValue(2288)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(2290)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(350)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730))

            PaletteColors(ConstantTable2.ConstantHashValue(705)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(80))
            PaletteColors(ConstantTable2.ConstantHashValue(2295)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(3198)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(2579)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(730))
            PaletteColors(ConstantTable2.ConstantHashValue(160)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(80))

            PaletteColors(ConstantTable2.ConstantHashValue(1517)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(730))
            PaletteColors(ConstantTable2.ConstantHashValue(159)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1527)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1946)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1958)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(730))

            PaletteColors(ConstantTable2.ConstantHashValue(1955)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1966)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1854)) = RGB(ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1858)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(730))
            PaletteColors(ConstantTable2.ConstantHashValue(1290)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(0))

            PaletteColors(ConstantTable2.ConstantHashValue(3145)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(92), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1300)) = RGB(ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(92), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1302)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(730))
            PaletteColors(ConstantTable2.ConstantHashValue(1304)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(1309)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

            PaletteColors(ConstantTable2.ConstantHashValue(290)) = RGB(ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(292)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(177))
            PaletteColors(ConstantTable2.ConstantHashValue(291)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(137))
            PaletteColors(ConstantTable2.ConstantHashValue(278)) = RGB(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(166))
            PaletteColors(ConstantTable2.ConstantHashValue(293)) = RGB(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(90))

            PaletteColors(ConstantTable2.ConstantHashValue(272)) = RGB(ConstantTable2.ConstantHashValue(731), ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(395)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(282)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(209), ConstantTable2.ConstantHashValue(728))
            PaletteColors(ConstantTable2.ConstantHashValue(273)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(336))
            PaletteColors(ConstantTable2.ConstantHashValue(304)) = RGB(ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(953))

            PaletteColors(ConstantTable2.ConstantHashValue(268)) = RGB(ConstantTable2.ConstantHashValue(336), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953))
            PaletteColors(ConstantTable2.ConstantHashValue(300)) = RGB(ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(730))
            PaletteColors(ConstantTable2.ConstantHashValue(294)) = RGB(ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(336))
            PaletteColors(ConstantTable2.ConstantHashValue(136)) = RGB(ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(416))
            PaletteColors(ConstantTable2.ConstantHashValue(106)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(674))

            PaletteColors(ConstantTable2.ConstantHashValue(295)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(221))
            PaletteColors(ConstantTable2.ConstantHashValue(307)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(90))
            PaletteColors(ConstantTable2.ConstantHashValue(297)) = RGB(ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(287)) = RGB(ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(298)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(843), ConstantTable2.ConstantHashValue(0))

            PaletteColors(ConstantTable2.ConstantHashValue(296)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(1529), ConstantTable2.ConstantHashValue(729))
            PaletteColors(ConstantTable2.ConstantHashValue(274)) = RGB(ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(299)) = RGB(ConstantTable2.ConstantHashValue(46), ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(42)) = RGB(ConstantTable2.ConstantHashValue(34), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(0))
            PaletteColors(ConstantTable2.ConstantHashValue(180)) = RGB(ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(729))

            PaletteColors(ConstantTable2.ConstantHashValue(518)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(335))
            PaletteColors(ConstantTable2.ConstantHashValue(43)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(105), ConstantTable2.ConstantHashValue(728))
            PaletteColors(ConstantTable2.ConstantHashValue(750)) = RGB(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(1542))
            ' Last write in the block whose index BuildTileMap names in a fixed-colour family Case
            ' (family 7). Only the top slot follows it.
            PaletteColors(ConstantTable2.ConstantHashValue(301)) = RGB(ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(1884), ConstantTable2.ConstantHashValue(953))
            ' Same table entry as .TopColorIndex, so this sets the highest slot of the table and is the
            ' last write to it.
            PaletteColors(ConstantTable2.ConstantHashValue(71)) = RGB(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(953))

            ' Array.Clear sets every element of ss to Nothing, dropping the boxed colours before
            ' ss goes out of scope.
            Array.Clear(ss, ConstantTable2.ConstantHashValue(0), ss.Length)
        End With

    End Sub
    ''' <summary>
    ''' Classifies each index of .ColorEntries into a group (.ColorGroup), a family (.ColorFamily) and a shade (.ColorShade).
    ''' It then builds the family-and-shade table .FamilyShadeTable, the per-family counts .FamilyCounts and four group
    ''' lists. No colour values are read; everything goes by index, so these lists must follow any
    ''' index change in InitPalette.
    ''' </summary>
    Public Sub BuildTileMap()

        ' Serves as the per-family tally in the counting pass, and then as the shade loop variable
        ' in the fill pass.
        Dim ippx As Integer
        ' Index into ColorEntries. Every scan below runs it from entry 0 through .TopColorIndex,
        ' so each scan visits every element ReDim creates.
        Dim iw As Integer
        ' Family loop variable in the counting and fill passes, then the write position in each of
        ' the four group lists.
        Dim iwb As Integer

        With TileMap
            ' Set again from the same entry InitPalette uses, so this routine gets the same top
            ' index whether or not InitPalette has run first.
            .TopColorIndex = ConstantTable2.ConstantHashValue(71)
            ' Upper bound of .aqza, the list of group-15 indices built at the end, so it caps how
            ' many indices that group may hold.
            .aqzf = ConstantTable2.ConstantHashValue(206)
            ' Bounds Begin, the group-12 list. It uses the same entry as .MaxShade below.
            .aqzg = ConstantTable2.ConstantHashValue(67)
            ' Bounds the family loops and FamilyShadeTable's first dimension. It uses the same
            ' entry as family 86, the last family value the family Select assigns, so that value
            ' indexes the final row.
            .MaxFamily = ConstantTable2.ConstantHashValue(86)
            ' Bounds the shade dimension. It uses the same entry as shade 67, the last value the
            ' shade Select assigns.
            .MaxShade = ConstantTable2.ConstantHashValue(67)
            ' .aqzk and .aqzj come from one entry, so the group-2 list .aqzn and the group-1 list
            ' .aqzb get the same bound.
            .aqzk = ConstantTable2.ConstantHashValue(107)
            .aqzj = ConstantTable2.ConstantHashValue(107)
            ' ReDim without Preserve discards earlier contents, so each call rebuilds all tables
            ' from scratch. Each array's upper bound is the value set just above.
            ReDim .aqza(.aqzf)
            ReDim .Begin(.aqzg)
            ReDim .aqzb(.aqzj)
            ReDim .aqzn(.aqzk)
            ' The first index is the family and the second is the shade. .MaxShade bounds the shade,
            ' so no family may hold more colours than .MaxShade, or the fill below throws
            ' IndexOutOfRangeException.
            ReDim .FamilyShadeTable(.MaxFamily, .MaxShade)
            ReDim .FamilyCounts(.MaxFamily)
            ' One element for each index from entry 0 through .TopColorIndex. Because the array is
            ' freshly allocated, an index that no Case matches holds the element's default value
            ' rather than a value from an earlier call.
            ReDim .ColorEntries(.TopColorIndex)
            ' Same table entry as .TopColorIndex.
            .aqzc = ConstantTable2.ConstantHashValue(71)

            ' Each index passes through three independent Selects, so its group, family and shade
            ' are chosen separately. Editing one list never moves the index in the other two.
            For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                ' With on the array element makes the field assignments below land in the element
                ' stored in ColorEntries.
                With .ColorEntries(iw)
                    ' Select Case takes only the first matching Case, so where ranges or values
                    ' overlap, the earlier Case wins. A "To" range whose first table value exceeds
                    ' the second matches nothing.
                    Select Case iw
                        ' Order matters: the next Case tests entry 71. If this range contains that
                        ' index, the index gets group 15 and never reaches group 7.
                        Case ConstantTable2.ConstantHashValue(2226) To ConstantTable2.ConstantHashValue(750)
                            .ColorGroup = ConstantTable2.ConstantHashValue(15)
                        ' The top index gets a group of its own here. The family Select likewise
                        ' gives it family 121, which no other Case assigns.
                        Case ConstantTable2.ConstantHashValue(71)
                            .ColorGroup = ConstantTable2.ConstantHashValue(7)
                        ' The family Select gives this same range family 15. So the group-12 list
                        ' and the members of family 15 are the same indices, except where an
                        ' earlier Case in either Select claims some of them.
                        Case ConstantTable2.ConstantHashValue(737) To ConstantTable2.ConstantHashValue(519)
                            .ColorGroup = ConstantTable2.ConstantHashValue(12)
                        ' The upper bound 963 and the single values 2600 and 1884 appear again in
                        ' the family-86 Case, and the lower bound 681 starts the family-120 range.
                        ' Group 2 therefore overlaps those two families.
                        Case ConstantTable2.ConstantHashValue(681) To ConstantTable2.ConstantHashValue(963), ConstantTable2.ConstantHashValue(2600), ConstantTable2.ConstantHashValue(1884)
                            .ColorGroup = ConstantTable2.ConstantHashValue(2)
                        ' These are the same two ranges the family Select gives families 65 and
                        ' 41. Group 1 is the union of those two Case ranges, apart from any index
                        ' an earlier Case claims.
                        Case ConstantTable2.ConstantHashValue(708) To ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(306) To ConstantTable2.ConstantHashValue(1542)
                            .ColorGroup = ConstantTable2.ConstantHashValue(1)
                        Case Else
                            ' No group-list loop tests for this entry, so these indices appear in
                            ' no group list.
                            .ColorGroup = ConstantTable2.ConstantHashValue(0)
                    End Select

                    ' This Select and the next have no Case Else. An index matched by neither
                    ' keeps the value it held before this pass and is counted under that family or
                    ' shade.
                    Select Case iw
                        ' All fifteen indices here are slots InitPalette fills with fixed colours
                        ' after the reordering. The next three Cases are likewise made up only of
                        ' fixed-colour slots.
                        Case ConstantTable2.ConstantHashValue(2226), ConstantTable2.ConstantHashValue(2046), ConstantTable2.ConstantHashValue(294), ConstantTable2.ConstantHashValue(705), ConstantTable2.ConstantHashValue(273), ConstantTable2.ConstantHashValue(518), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(307), ConstantTable2.ConstantHashValue(1946), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(297), ConstantTable2.ConstantHashValue(1300), ConstantTable2.ConstantHashValue(290), ConstantTable2.ConstantHashValue(293)
                            .ColorFamily = ConstantTable2.ConstantHashValue(1)
                        Case ConstantTable2.ConstantHashValue(2774), ConstantTable2.ConstantHashValue(2821), ConstantTable2.ConstantHashValue(300), ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(282), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(2579), ConstantTable2.ConstantHashValue(295), ConstantTable2.ConstantHashValue(1527), ConstantTable2.ConstantHashValue(299), ConstantTable2.ConstantHashValue(1966), ConstantTable2.ConstantHashValue(287), ConstantTable2.ConstantHashValue(3145), ConstantTable2.ConstantHashValue(1309), ConstantTable2.ConstantHashValue(278)
                            .ColorFamily = ConstantTable2.ConstantHashValue(2)
                        Case ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(268), ConstantTable2.ConstantHashValue(2290), ConstantTable2.ConstantHashValue(395), ConstantTable2.ConstantHashValue(750), ConstantTable2.ConstantHashValue(3198), ConstantTable2.ConstantHashValue(106), ConstantTable2.ConstantHashValue(159), ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(1955), ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(1290), ConstantTable2.ConstantHashValue(1304), ConstantTable2.ConstantHashValue(291)
                            .ColorFamily = ConstantTable2.ConstantHashValue(12)
                        Case ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(2045), ConstantTable2.ConstantHashValue(304), ConstantTable2.ConstantHashValue(2288), ConstantTable2.ConstantHashValue(272), ConstantTable2.ConstantHashValue(301), ConstantTable2.ConstantHashValue(2295), ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(1517), ConstantTable2.ConstantHashValue(180), ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(296), ConstantTable2.ConstantHashValue(1858), ConstantTable2.ConstantHashValue(1302), ConstantTable2.ConstantHashValue(292)
                            .ColorFamily = ConstantTable2.ConstantHashValue(7)
                        ' This range Case comes after four Cases of single indices. Any of those
                        ' fixed-colour indices that lies inside the range keeps its earlier
                        ' family.
                        Case ConstantTable2.ConstantHashValue(737) To ConstantTable2.ConstantHashValue(519)
                            .ColorFamily = ConstantTable2.ConstantHashValue(15)
                        ' The first fourteen indices are slots permuted in InitPalette's snapshot
                        ' block, and the last, 2773, is the first slot given a fixed colour after
                        ' it. This family's members therefore hold moved colours plus one fixed
                        ' colour.
                        Case ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(113), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(103), ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(204), ConstantTable2.ConstantHashValue(31), ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(104), ConstantTable2.ConstantHashValue(17), ConstantTable2.ConstantHashValue(215), ConstantTable2.ConstantHashValue(833), ConstantTable2.ConstantHashValue(526), ConstantTable2.ConstantHashValue(53), ConstantTable2.ConstantHashValue(2773)
                            .ColorFamily = ConstantTable2.ConstantHashValue(8)
                        ' Index 678 is named here, so the colour moved into slot 678 (slot 67's
                        ' old colour) falls in this family. Slot 67, which holds the colour
                        ' written before the snapshot, is named in the family-64 Case.
                        Case ConstantTable2.ConstantHashValue(62), ConstantTable2.ConstantHashValue(678), ConstantTable2.ConstantHashValue(26) To ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(3175)
                            .ColorFamily = ConstantTable2.ConstantHashValue(6)
                        ' The range from 19 to 110 adds every index between those entries' values.
                        ' This family's count grows with the range's width, and the shade Select
                        ' must give each of those indices a distinct shade.
                        Case ConstantTable2.ConstantHashValue(30), ConstantTable2.ConstantHashValue(102), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(9), ConstantTable2.ConstantHashValue(112), ConstantTable2.ConstantHashValue(10), ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(19) To ConstantTable2.ConstantHashValue(110), ConstantTable2.ConstantHashValue(507)
                            .ColorFamily = ConstantTable2.ConstantHashValue(24)
                        ' This range starts at entry 213, the base of the fourth two-channel ramp.
                        ' The range Cases for families 3, 48, 67 and 68 likewise start at the
                        ' bases of the third, second, first and sixth ramps, so rebasing a ramp
                        ' means moving its range here too.
                        Case ConstantTable2.ConstantHashValue(213) To ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(2060)
                            .ColorFamily = ConstantTable2.ConstantHashValue(25)
                        ' Entry 258, which opens this list, is also one of InitPalette's six block
                        ' offsets. The lists for families 24, 31, 18 and 26 contain the offsets
                        ' 30, 644, 16 and 309 the same way.
                        Case ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(170), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(101) To ConstantTable2.ConstantHashValue(648), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(91) To ConstantTable2.ConstantHashValue(279), ConstantTable2.ConstantHashValue(1184)
                            .ColorFamily = ConstantTable2.ConstantHashValue(4)
                        Case ConstantTable2.ConstantHashValue(89) To ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(2059)
                            .ColorFamily = ConstantTable2.ConstantHashValue(3)
                        Case ConstantTable2.ConstantHashValue(644), ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(821), ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(166), ConstantTable2.ConstantHashValue(3), ConstantTable2.ConstantHashValue(45) To ConstantTable2.ConstantHashValue(524), ConstantTable2.ConstantHashValue(2043)
                            .ColorFamily = ConstantTable2.ConstantHashValue(31)
                        Case ConstantTable2.ConstantHashValue(46) To ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(265)
                            .ColorFamily = ConstantTable2.ConstantHashValue(48)
                        Case ConstantTable2.ConstantHashValue(16), ConstantTable2.ConstantHashValue(634), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(810), ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(135) To ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(3197)
                            .ColorFamily = ConstantTable2.ConstantHashValue(18)
                        Case ConstantTable2.ConstantHashValue(335) To ConstantTable2.ConstantHashValue(523), ConstantTable2.ConstantHashValue(3173)
                            .ColorFamily = ConstantTable2.ConstantHashValue(67)
                        Case ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(505), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(105), ConstantTable2.ConstantHashValue(28), ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(48), ConstantTable2.ConstantHashValue(1009) To ConstantTable2.ConstantHashValue(58), ConstantTable2.ConstantHashValue(887)
                            .ColorFamily = ConstantTable2.ConstantHashValue(26)
                        Case ConstantTable2.ConstantHashValue(59) To ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(2038)
                            .ColorFamily = ConstantTable2.ConstantHashValue(68)
                        ' The bare 0 here is the literal index zero, not a table value.
                        Case 0, ConstantTable2.ConstantHashValue(527) To ConstantTable2.ConstantHashValue(52), ConstantTable2.ConstantHashValue(24), ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(636), ConstantTable2.ConstantHashValue(61), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(208), ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(364)
                            .ColorFamily = ConstantTable2.ConstantHashValue(64)
                        ' Family 121 goes to the top index alone. The counting pass sees it only
                        ' if entry 121 is no greater than .MaxFamily.
                        Case ConstantTable2.ConstantHashValue(71)
                            .ColorFamily = ConstantTable2.ConstantHashValue(121)
                        Case ConstantTable2.ConstantHashValue(708) To ConstantTable2.ConstantHashValue(360)
                            .ColorFamily = ConstantTable2.ConstantHashValue(65)
                        Case ConstantTable2.ConstantHashValue(306) To ConstantTable2.ConstantHashValue(1542)
                            .ColorFamily = ConstantTable2.ConstantHashValue(41)
                        ' Shares its lower bound 681 with the group-2 range. Which indices land
                        ' here rather than in family 86 depends on where the two family ranges
                        ' end.
                        Case ConstantTable2.ConstantHashValue(681) To ConstantTable2.ConstantHashValue(1790)
                            .ColorFamily = ConstantTable2.ConstantHashValue(120)
                        Case ConstantTable2.ConstantHashValue(2399) To ConstantTable2.ConstantHashValue(963), ConstantTable2.ConstantHashValue(2600), ConstantTable2.ConstantHashValue(1884)
                            .ColorFamily = ConstantTable2.ConstantHashValue(86)
                    End Select

                    ' The fill below keeps only the first index for each family and shade pair, so
                    ' an index must get a shade that no lower index in the same family already
                    ' has.
                    Select Case iw
                        ' Each shade value has two Cases. This first one takes the first index
                        ' named in each of the thirteen family Cases from family 8 to family 64.
                        ' Walking family 8's list in order, its members get shades from entries 1,
                        ' 2, 12, 7, 15, 8, 6, 24, 25, 4, 3, 31, 48, 18 and 67, which is the same
                        ' entry order in which the family Cases assign family values.
                        Case ConstantTable2.ConstantHashValue(107), ConstantTable2.ConstantHashValue(62), ConstantTable2.ConstantHashValue(30), ConstantTable2.ConstantHashValue(213), ConstantTable2.ConstantHashValue(258), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(644), ConstantTable2.ConstantHashValue(46), ConstantTable2.ConstantHashValue(16), ConstantTable2.ConstantHashValue(335), ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(59), 0
                            .ColorShade = ConstantTable2.ConstantHashValue(1)
                        ' Takes the first index of each remaining family: 1, 2, 12, 7, 15, 121,
                        ' 65, 41, 120 and 86. Together with the Case above, this gives the first
                        ' member of every family the same shade.
                        Case ConstantTable2.ConstantHashValue(2226), ConstantTable2.ConstantHashValue(2774), ConstantTable2.ConstantHashValue(156), ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(737), ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(681), ConstantTable2.ConstantHashValue(2399)
                            .ColorShade = ConstantTable2.ConstantHashValue(1)
                        ' Mostly second members, for example 113 for family 8, 678 for family 6
                        ' and 170 for family 4. The next Case holds second members of the
                        ' fixed-colour families, such as 2046 for family 1.
                        Case ConstantTable2.ConstantHashValue(113), ConstantTable2.ConstantHashValue(678), ConstantTable2.ConstantHashValue(102), ConstantTable2.ConstantHashValue(111), ConstantTable2.ConstantHashValue(170), ConstantTable2.ConstantHashValue(93), ConstantTable2.ConstantHashValue(203), ConstantTable2.ConstantHashValue(44), ConstantTable2.ConstantHashValue(634), ConstantTable2.ConstantHashValue(336), ConstantTable2.ConstantHashValue(505), ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(527)
                            .ColorShade = ConstantTable2.ConstantHashValue(2)
                        Case ConstantTable2.ConstantHashValue(2045), ConstantTable2.ConstantHashValue(476), ConstantTable2.ConstantHashValue(2821), ConstantTable2.ConstantHashValue(2046), ConstantTable2.ConstantHashValue(77), ConstantTable2.ConstantHashValue(1885), ConstantTable2.ConstantHashValue(633), ConstantTable2.ConstantHashValue(1327)
                            .ColorShade = ConstantTable2.ConstantHashValue(2)
                        Case ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(26), ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(118), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(96), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(80), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(54), ConstantTable2.ConstantHashValue(218)
                            .ColorShade = ConstantTable2.ConstantHashValue(12)
                        ' A range inside a shade Case gives every index in it the same shade. So
                        ' at most one index per family from such a range can fill a
                        ' FamilyShadeTable slot; the others are kept out by the first-match rule.
                        Case ConstantTable2.ConstantHashValue(268) To ConstantTable2.ConstantHashValue(300), ConstantTable2.ConstantHashValue(13), ConstantTable2.ConstantHashValue(740), ConstantTable2.ConstantHashValue(1529), ConstantTable2.ConstantHashValue(637), ConstantTable2.ConstantHashValue(845)
                            .ColorShade = ConstantTable2.ConstantHashValue(12)
                        Case ConstantTable2.ConstantHashValue(103), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(9), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(101), ConstantTable2.ConstantHashValue(356), ConstantTable2.ConstantHashValue(821), ConstantTable2.ConstantHashValue(76), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(81), ConstantTable2.ConstantHashValue(105), ConstantTable2.ConstantHashValue(55), ConstantTable2.ConstantHashValue(49)
                            .ColorShade = ConstantTable2.ConstantHashValue(7)
                        Case ConstantTable2.ConstantHashValue(2288) To ConstantTable2.ConstantHashValue(705), ConstantTable2.ConstantHashValue(745), ConstantTable2.ConstantHashValue(1528), ConstantTable2.ConstantHashValue(956), ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(158)
                            .ColorShade = ConstantTable2.ConstantHashValue(7)
                        Case ConstantTable2.ConstantHashValue(90), ConstantTable2.ConstantHashValue(64), ConstantTable2.ConstantHashValue(112), ConstantTable2.ConstantHashValue(109), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(198), ConstantTable2.ConstantHashValue(164), ConstantTable2.ConstantHashValue(674), ConstantTable2.ConstantHashValue(810), ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(28), ConstantTable2.ConstantHashValue(51), ConstantTable2.ConstantHashValue(50)
                            .ColorShade = ConstantTable2.ConstantHashValue(15)
                        Case ConstantTable2.ConstantHashValue(395) To ConstantTable2.ConstantHashValue(282), ConstantTable2.ConstantHashValue(746), ConstantTable2.ConstantHashValue(1550), ConstantTable2.ConstantHashValue(1067), ConstantTable2.ConstantHashValue(1880), ConstantTable2.ConstantHashValue(84)
                            .ColorShade = ConstantTable2.ConstantHashValue(15)
                        Case ConstantTable2.ConstantHashValue(204), ConstantTable2.ConstantHashValue(121), ConstantTable2.ConstantHashValue(10), ConstantTable2.ConstantHashValue(27), ConstantTable2.ConstantHashValue(648), ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(166), ConstantTable2.ConstantHashValue(767), ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(34), ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(60), ConstantTable2.ConstantHashValue(52)
                            .ColorShade = ConstantTable2.ConstantHashValue(8)
                        Case ConstantTable2.ConstantHashValue(43) To ConstantTable2.ConstantHashValue(750), ConstantTable2.ConstantHashValue(398), ConstantTable2.ConstantHashValue(1105), ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(2397), ConstantTable2.ConstantHashValue(83)
                            .ColorShade = ConstantTable2.ConstantHashValue(8)
                        Case ConstantTable2.ConstantHashValue(31), ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantHashValue(18), ConstantTable2.ConstantHashValue(114), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(221), ConstantTable2.ConstantHashValue(3), ConstantTable2.ConstantHashValue(768), ConstantTable2.ConstantHashValue(25), ConstantTable2.ConstantHashValue(35), ConstantTable2.ConstantHashValue(48), ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(24)
                            .ColorShade = ConstantTable2.ConstantHashValue(6)
                        Case ConstantTable2.ConstantHashValue(2295) To ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(112), ConstantTable2.ConstantHashValue(1370), ConstantTable2.ConstantHashValue(503), ConstantTable2.ConstantHashValue(614), ConstantTable2.ConstantHashValue(843)
                            .ColorShade = ConstantTable2.ConstantHashValue(6)
                        Case ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(41), ConstantTable2.ConstantHashValue(19), ConstantTable2.ConstantHashValue(119), ConstantTable2.ConstantHashValue(91), ConstantTable2.ConstantHashValue(249), ConstantTable2.ConstantHashValue(45), ConstantTable2.ConstantHashValue(420), ConstantTable2.ConstantHashValue(135), ConstantTable2.ConstantHashValue(36), ConstantTable2.ConstantHashValue(1009), ConstantTable2.ConstantHashValue(11), ConstantTable2.ConstantHashValue(271)
                            .ColorShade = ConstantTable2.ConstantHashValue(24)
                        Case ConstantTable2.ConstantHashValue(106) To ConstantTable2.ConstantHashValue(295), ConstantTable2.ConstantHashValue(521), ConstantTable2.ConstantHashValue(416), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(615), ConstantTable2.ConstantHashValue(984)
                            .ColorShade = ConstantTable2.ConstantHashValue(24)
                        Case ConstantTable2.ConstantHashValue(104), ConstantTable2.ConstantHashValue(120), ConstantTable2.ConstantHashValue(20), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(92), ConstantTable2.ConstantHashValue(1326), ConstantTable2.ConstantHashValue(340), ConstantTable2.ConstantHashValue(499), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(40), ConstantTable2.ConstantHashValue(1146), ConstantTable2.ConstantHashValue(117), ConstantTable2.ConstantHashValue(636), ConstantTable2.ConstantHashValue(636)
                            .ColorShade = ConstantTable2.ConstantHashValue(25)
                        Case ConstantTable2.ConstantHashValue(1517) To ConstantTable2.ConstantHashValue(1946), ConstantTable2.ConstantHashValue(152), ConstantTable2.ConstantHashValue(1850), ConstantTable2.ConstantHashValue(3247), ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(659)
                            .ColorShade = ConstantTable2.ConstantHashValue(25)
                        Case ConstantTable2.ConstantHashValue(17), ConstantTable2.ConstantHashValue(86), ConstantTable2.ConstantHashValue(22), ConstantTable2.ConstantHashValue(33), ConstantTable2.ConstantHashValue(146), ConstantTable2.ConstantHashValue(1358), ConstantTable2.ConstantHashValue(220), ConstantTable2.ConstantHashValue(816), ConstantTable2.ConstantHashValue(138), ConstantTable2.ConstantHashValue(37), ConstantTable2.ConstantHashValue(525), ConstantTable2.ConstantHashValue(236), ConstantTable2.ConstantHashValue(61)
                            .ColorShade = ConstantTable2.ConstantHashValue(4)
                        Case ConstantTable2.ConstantHashValue(299) To ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(748), ConstantTable2.ConstantHashValue(148), ConstantTable2.ConstantHashValue(2044), ConstantTable2.ConstantHashValue(729), ConstantTable2.ConstantHashValue(1495)
                            .ColorShade = ConstantTable2.ConstantHashValue(4)
                        Case ConstantTable2.ConstantHashValue(215), ConstantTable2.ConstantHashValue(87), ConstantTable2.ConstantHashValue(23), ConstantTable2.ConstantHashValue(94), ConstantTable2.ConstantHashValue(248), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(209), ConstantTable2.ConstantHashValue(817), ConstantTable2.ConstantHashValue(328), ConstantTable2.ConstantHashValue(39), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(233), ConstantTable2.ConstantHashValue(6)
                            .ColorShade = ConstantTable2.ConstantHashValue(3)
                        Case ConstantTable2.ConstantHashValue(1958) To ConstantTable2.ConstantHashValue(1854), ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(730), ConstantTable2.ConstantHashValue(2402)
                            .ColorShade = ConstantTable2.ConstantHashValue(3)
                        Case ConstantTable2.ConstantHashValue(833), ConstantTable2.ConstantHashValue(88), ConstantTable2.ConstantHashValue(21), ConstantTable2.ConstantHashValue(5), ConstantTable2.ConstantHashValue(251), ConstantTable2.ConstantHashValue(967), ConstantTable2.ConstantHashValue(212), ConstantTable2.ConstantHashValue(1000), ConstantTable2.ConstantHashValue(329), ConstantTable2.ConstantHashValue(190), ConstantTable2.ConstantHashValue(57), ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(208)
                            .ColorShade = ConstantTable2.ConstantHashValue(31)
                        Case ConstantTable2.ConstantHashValue(287) To ConstantTable2.ConstantHashValue(298), ConstantTable2.ConstantHashValue(654), ConstantTable2.ConstantHashValue(177), ConstantTable2.ConstantHashValue(2610), ConstantTable2.ConstantHashValue(731), ConstantTable2.ConstantHashValue(687)
                            .ColorShade = ConstantTable2.ConstantHashValue(31)
                        Case ConstantTable2.ConstantHashValue(526), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(97), ConstantTable2.ConstantHashValue(214), ConstantTable2.ConstantHashValue(1194), ConstantTable2.ConstantHashValue(47), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(82), ConstantTable2.ConstantHashValue(38), ConstantTable2.ConstantHashValue(56), ConstantTable2.ConstantHashValue(261), ConstantTable2.ConstantHashValue(191)
                            .ColorShade = ConstantTable2.ConstantHashValue(48)
                        Case ConstantTable2.ConstantHashValue(1858) To ConstantTable2.ConstantHashValue(1300), ConstantTable2.ConstantHashValue(749), ConstantTable2.ConstantHashValue(743), ConstantTable2.ConstantHashValue(2422), ConstantTable2.ConstantHashValue(732), ConstantTable2.ConstantHashValue(963)
                            .ColorShade = ConstantTable2.ConstantHashValue(48)
                        Case ConstantTable2.ConstantHashValue(53), ConstantTable2.ConstantHashValue(458), ConstantTable2.ConstantHashValue(110), ConstantTable2.ConstantHashValue(95), ConstantTable2.ConstantHashValue(279), ConstantTable2.ConstantHashValue(252), ConstantTable2.ConstantHashValue(524), ConstantTable2.ConstantHashValue(631), ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(523), ConstantTable2.ConstantHashValue(58), ConstantTable2.ConstantHashValue(262), ConstantTable2.ConstantHashValue(364)
                            .ColorShade = ConstantTable2.ConstantHashValue(18)
                        Case ConstantTable2.ConstantHashValue(1302) To ConstantTable2.ConstantHashValue(290), ConstantTable2.ConstantHashValue(522), ConstantTable2.ConstantHashValue(386), ConstantTable2.ConstantHashValue(1543), ConstantTable2.ConstantHashValue(584), ConstantTable2.ConstantHashValue(2600)
                            .ColorShade = ConstantTable2.ConstantHashValue(18)
                        ' The range from 2038 to 2773 gives this shade to the fixed-colour slots
                        ' between those entries' values, including 2773, the last member of family
                        ' 8. Any index in the range that an earlier Case already matched keeps
                        ' that Case's shade.
                        Case ConstantTable2.ConstantHashValue(67), ConstantTable2.ConstantHashValue(2038) To ConstantTable2.ConstantHashValue(2773)
                            .ColorShade = ConstantTable2.ConstantHashValue(67)
                        Case ConstantTable2.ConstantHashValue(290) To ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(519), ConstantTable2.ConstantHashValue(360), ConstantTable2.ConstantHashValue(1542), ConstantTable2.ConstantHashValue(1790), ConstantTable2.ConstantHashValue(1884)
                            .ColorShade = ConstantTable2.ConstantHashValue(67)
                    End Select
                End With
            Next

            ' Counts how many indices carry each family value. That count later bounds the shade
            ' loop for the family, so the shades in each family must run without gaps from the
            ' first shade value up to the count.
            For iwb = ConstantTable2.ConstantHashValue(0) To .MaxFamily
                ' Restarted for every family, so one family's matches never carry into the next
                ' family's count.
                ippx = ConstantTable2.ConstantHashValue(0)
                ' Every family costs a full scan of all indices, so this pass makes one comparison
                ' for each pair of family value and index.
                For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                    ' The comparison is against the loop counter, so a family value above .MaxFamily is
                    ' never counted and never placed in .FamilyShadeTable.
                    If .ColorEntries(iw).ColorFamily = iwb Then ippx = ippx + ConstantTable2.ConstantHashValue(1)
                Next
                ' A family that no index carries keeps the reset value as its count.
                .FamilyCounts(iwb) = ippx
            Next
            ' For each family and each shade up to that family's count, stores the lowest index
            ' with that family and shade. Exit For keeps the first match, so a duplicate pair
            ' leaves the later index out. A shade above the count is never placed, and a shade
            ' missing from the run leaves its slot at its old value.
            For iwb = ConstantTable2.ConstantHashValue(0) To .MaxFamily
                ' Reuses ippx, which the counting pass left holding the last family's count. The
                ' For statement overwrites it at once, so nothing carries over.
                For ippx = ConstantTable2.ConstantHashValue(1) To .FamilyCounts(iwb)
                    ' For a family with c members, this search runs up to c full scans, so the
                    ' cost grows with the family's size times the number of indices.
                    For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                        ' And evaluates both comparisons for every index. The test succeeds only
                        ' when the family and the shade both equal the loop values.
                        If iwb = .ColorEntries(iw).ColorFamily And ippx = .ColorEntries(iw).ColorShade Then
                            ' Stores the index, not a colour. The colour at that index lives in
                            ' PaletteColors, which this routine never reads.
                            .FamilyShadeTable(iwb, ippx) = iw
                            ' Exit For leaves only the index scan. The shade loop then moves on to
                            ' the next shade of the same family.
                            Exit For
                        End If
                    Next
                Next
            Next

            ' Each group list takes the indices whose .ColorGroup equals one value, in ascending index
            ' order. The counter is advanced before the store, so the slot at the reset value is
            ' never written.
            iwb = ConstantTable2.ConstantHashValue(0)
            ' Scans every index once, so the list comes out in ascending index order whatever the
            ' order of values in the group Case.
            For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                ' Indices whose group matches none of the four values tested in these loops appear
                ' in no list.
                If .ColorEntries(iw).ColorGroup = ConstantTable2.ConstantHashValue(15) Then
                    ' With the counter starting at entry 0 and growing by entry 1, the n-th match
                    ' lands at entry 0 plus n times entry 1.
                    iwb = iwb + ConstantTable2.ConstantHashValue(1)
                    ' .aqza is bounded by .aqzf, so more matching colours than that throws
                    ' IndexOutOfRangeException. The same holds for Begin with .aqzg, .aqzn with
                    ' .aqzk and .aqzb with .aqzj.
                    .aqza(iwb) = iw
                End If
            Next
            ' Reset before each list, so the four lists are filled independently. The count
            ' reached by the previous list is discarded here and stored nowhere.
            iwb = ConstantTable2.ConstantHashValue(0)
            For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                ' Group 12 comes from the one range Case in the group Select, so this list holds
                ' that range's indices in order, minus any the two earlier Cases claim.
                If .ColorEntries(iw).ColorGroup = ConstantTable2.ConstantHashValue(12) Then
                    iwb = iwb + ConstantTable2.ConstantHashValue(1)
                    ' Begin's bound .aqzg uses the same entry as .MaxShade.
                    .Begin(iwb) = iw
                End If
            Next
            iwb = ConstantTable2.ConstantHashValue(0)
            For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                ' Group 2 mixes a range with two single values. The scan still returns them in
                ' ascending index order, so the single values do not necessarily come last.
                If .ColorEntries(iw).ColorGroup = ConstantTable2.ConstantHashValue(2) Then
                    iwb = iwb + ConstantTable2.ConstantHashValue(1)
                    .aqzn(iwb) = iw
                End If
            Next

            iwb = ConstantTable2.ConstantHashValue(0)
            For iw = ConstantTable2.ConstantHashValue(0) To .TopColorIndex
                ' Group 1 joins the indices of two ranges into one list, in index order across
                ' both ranges.
                If .ColorEntries(iw).ColorGroup = ConstantTable2.ConstantHashValue(1) Then
                    iwb = iwb + ConstantTable2.ConstantHashValue(1)
                    .aqzb(iwb) = iw
                End If
            Next

        End With

    End Sub
End Module
