' Computes cumulative and point values of a count distribution from a size and a probability,
' either directly through BinomialTailProbability and ApproximationMath or from precomputed
' triangular tables, and builds quantiles, two- and three-group weighted sums and bounds on top of
' them. GroupBinomialCdf and GroupBinomialPointProbability read GlobalState.MatrixA and MatrixB,
' which BuildTables fills for GlobalState.FirstProbability and SecondProbability, so both
' probabilities must be set before the first lookup. CachedBinomialProbability keeps its own table
' in the private fields below for up to two recently seen probabilities. Call it with mode -1 to
' reset that cache.
Option Strict Off
Option Explicit On
Module Interpolation
	''' <summary>
	''' Probability held in cache slot ConstantHashValue(1). After a reset it equals
	''' ConstantKeyValue(5), which CachedBinomialProbability treats as an empty cache.
	''' </summary>
	Private cachedProbFirst As Double
	Private cachedProbSecond As Double
	''' <summary>
	''' Alternates which slot a new probability replaces, so the two most recent distinct
	''' probabilities stay cached.
	''' </summary>
	Private cacheToggle As Integer
	''' <summary>
	''' Largest size the private tables cover. It only grows, except on a mode -1 reset.
	''' </summary>
	Private cacheSize As Integer
	''' <summary>
	''' Size asked for on the latest rebuild: twice n plus ConstantHashValue(2), raised to at least
	''' ConstantHashValue(149).
	''' </summary>
	Private requestedSize As Integer
	''' <summary>
	''' Two rows, one per cached slot, each laid out triangularly like GlobalState.MatrixA.
	''' cachedDensity mirrors it with point values.
	''' </summary>
	Private cachedCumulative(,) As Double
	Private cachedDensity(,) As Double

	''' <summary>
	''' Multiplies n by p, rounds the product with NumericHelpers.RoundHalfAway and keeps it at
	''' least ConstantKeyValue(0). The product is symmetric, so callers may swap the two arguments.
	''' </summary>
	Public Function PopulationSuccessCount(ByRef n As Double, ByRef p As Double) As Double
		Dim result As Double
		result = System.Math.Max(NumericHelpers.RoundHalfAway(p * n), ConstantTable2.ConstantKeyValue(0))
		Return result
	End Function

	''' <summary>
	''' Steps an integer estimate until ApproximationMath.IncompleteBetaSum reaches target. A rate
	''' equal to ConstantKeyValue(5) hands off to BinomialQuantile. The result is returned boxed as
	''' Object.
	''' </summary>
	Public Function BinomialOrHypergeometricQuantile(ByRef target As Double, ByRef limit As Double, ByRef probability As Double, ByRef rate As Double) As Object
		Dim level As Double
		Dim estimate As Double
		Dim result As Object
		Dim scale As Double
		' This test matches BinomialOrHypergeometricCdf, so a quantile and its cumulative value
		' are always taken from the same branch.
		If rate = ConstantTable2.ConstantKeyValue(5) Then
			result = BinomialQuantile(ConstantTable2.ConstantHashValue(0), target, limit, probability)
		Else
			' A limit above rate short-circuits to ConstantKeyValue(5) before any search.
			If limit > rate Then
				estimate = ConstantTable2.ConstantKeyValue(5)
			Else
				' The scale passed to every IncompleteBetaSum call is fixed here from probability
				' and rate, and stays the same throughout the search.
				scale = PopulationSuccessCount(probability, rate)
				' Target or probability within GlobalState.Tolerance of ConstantKeyValue(0) gives
				' limit. Non-positive inputs give ConstantKeyValue(5). These mirror the edge cases
				' in BinomialQuantile.
				If target > ConstantTable2.ConstantKeyValue(0) - GlobalState.Tolerance Or probability > ConstantTable2.ConstantKeyValue(0) - GlobalState.Tolerance Then
					estimate = limit
				ElseIf target <= ConstantTable2.ConstantKeyValue(5) Or probability <= ConstantTable2.ConstantKeyValue(5) Or limit <= ConstantTable2.ConstantKeyValue(5) Then
					estimate = ConstantTable2.ConstantKeyValue(5)
				Else
					' The BinomialQuantile result only seeds the search. The loops below decide
					' the returned estimate.
					estimate = BinomialQuantile(ConstantTable2.ConstantHashValue(0), target, limit, probability)
					level = ApproximationMath.IncompleteBetaSum(estimate, rate, limit, scale)
					' If the seed already meets target, walk down instead. Tolerance gives slack
					' so rounding in level does not turn a hit into a miss.
					If target <= level + GlobalState.Tolerance Then
						Do
							estimate -= ConstantTable2.ConstantKeyValue(0)
							level = ApproximationMath.IncompleteBetaSum(estimate, rate, limit, scale)
						Loop While target <= level + GlobalState.Tolerance And estimate >= ConstantTable2.ConstantKeyValue(5)
						' The downward loop ends on the first estimate that misses target, or once
						' estimate drops below ConstantKeyValue(5). Stepping back once returns the
						' last estimate tried before that.
						estimate += ConstantTable2.ConstantKeyValue(0)
					Else
						' Walk up until level plus tolerance reaches target, or estimate is no
						' longer below limit.
						Do
							estimate += ConstantTable2.ConstantKeyValue(0)
							level = ApproximationMath.IncompleteBetaSum(estimate, rate, limit, scale)
						Loop While target > level + GlobalState.Tolerance And estimate < limit
					End If
				End If
			End If
			result = estimate
		End If
		Return result
	End Function

	''' <summary>
	''' Cumulative counterpart of BinomialOrHypergeometricQuantile. It uses the same rate test and
	''' the same PopulationSuccessCount scale, so the two stay consistent.
	''' </summary>
	Public Function BinomialOrHypergeometricCdf(ByRef value As Double, ByRef limit As Double, ByRef param As Double, ByRef rate As Double) As Double
		Dim result As Double
		If rate = ConstantTable2.ConstantKeyValue(5) Then
			result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), value, limit, param)
		Else
			result = ApproximationMath.IncompleteBetaSum(value, rate, limit, PopulationSuccessCount(param, rate))
		End If
		Return result
	End Function

	''' <summary>
	''' Returns results only through its ByRef outputs. baseValue gets the group's cumulative value
	''' at lowest. partialTotal adds the two-stage sum, and total adds the three-stage sum on top.
	''' All values come from the group tables via GroupBinomialCdf and
	''' GroupBinomialPointProbability.
	''' </summary>
	Public Sub AccumulateWeights(ByRef group As Integer, ByRef firstSize As Integer, ByRef secondSize As Integer, ByRef thirdSize As Integer, ByRef lowest As Integer, ByRef firstLimit As Integer, ByRef totalLimit As Integer, ByRef total As Double, ByRef baseValue As Double, ByRef partialTotal As Double, ByRef unused As Double)
		Dim upper As Integer
		Dim innerValue As Double
		Dim firstSum As Double
		Dim outerValue As Double
		Dim thirdValue As Double
		Dim remainder As Integer
		Dim lowerBound As Integer
		Dim innerUpper As Integer
		Dim secondSum As Double
		Dim outerIndex As Integer
		Dim innerIndex As Integer
		Dim offset As Integer
		' Every case with the first count at or below lowest is covered by this single cumulative
		' value. The loops start just above lowest so nothing is counted twice.
		Dim baseLeft As Double = GroupBinomialCdf(lowest, firstSize, group)
		baseValue = baseLeft
		firstSum = ConstantTable2.ConstantKeyValue(5)
		' The outer count can exceed neither firstSize nor firstLimit.
		If firstLimit >= firstSize Then
			upper = firstSize
		Else
			upper = firstLimit
		End If
		' For each first count, weight its point value by the cumulative value of the second group
		' up to the remaining room, firstLimit minus that count.
		For outerIndex = lowest + ConstantTable2.ConstantHashValue(1) To upper
			offset = firstLimit - outerIndex
			outerValue = GroupBinomialCdf(offset, secondSize, group)
			innerValue = GroupBinomialPointProbability(outerIndex, firstSize, group)
			firstSum += outerValue * innerValue
		Next
		' partialTotal is published before the second sum, so callers get both the two-stage and
		' the three-stage results.
		partialTotal = baseLeft + firstSum
		secondSum = ConstantTable2.ConstantKeyValue(5)
		' Here the outer bound is the smaller of firstSize and totalLimit.
		If firstSize < totalLimit Then
			upper = firstSize
		Else
			upper = totalLimit
		End If
		' Covers the second-group counts that firstSum excluded. Each pair is weighted by the
		' third group's cumulative value up to what is left of totalLimit.
		For outerIndex = lowest + ConstantTable2.ConstantHashValue(1) To upper
			outerValue = GroupBinomialPointProbability(outerIndex, firstSize, group)
			If secondSize < totalLimit - outerIndex Then
				innerUpper = secondSize
			Else
				innerUpper = totalLimit - outerIndex
			End If
			' lowerBound sits one ConstantHashValue(1) step past the cutoff firstSum passed to
			' GroupBinomialCdf, so the two sums do not overlap. It is raised to
			' ConstantHashValue(0) when it would fall below that.
			lowerBound = firstLimit - outerIndex + ConstantTable2.ConstantHashValue(1)
			If lowerBound < ConstantTable2.ConstantHashValue(0) Then
				lowerBound = ConstantTable2.ConstantHashValue(0)
			End If
			For innerIndex = lowerBound To innerUpper
				innerValue = GroupBinomialPointProbability(innerIndex, secondSize, group)
				' remainder can go negative. GroupBinomialCdf returns ConstantKeyValue(5) for
				' that, which drops the term.
				remainder = totalLimit - outerIndex - innerIndex
				thirdValue = GroupBinomialCdf(remainder, thirdSize, group)
				secondSum += outerValue * innerValue * thirdValue
			Next
		Next
		' The caller receives total through the ByRef parameter, not as a return value.
		total = partialTotal + secondSum
	End Sub

	''' <summary>
	''' Cumulative value at x for size n and group. group ConstantHashValue(1) reads table row
	''' ConstantHashValue(0) and uses FirstProbability. Any other group reads the next row and uses
	''' SecondProbability.
	''' </summary>
	Public Function GroupBinomialCdf(ByRef x As Integer, ByRef n As Integer, ByRef group As Integer) As Double
		Dim needed As Integer
		Dim result As Double
		Dim probability As Double
		Dim index As Integer
		Dim useTable As Integer = ConstantTable2.ConstantHashValue(1)
		' Tables grow to twice n plus ConstantHashValue(2), so a run of slowly rising sizes
		' rebuilds rarely. BuildTables recomputes both groups and replaces both GlobalState
		' matrices. Tables keep the probabilities read when they were last built, because a
		' rebuild happens only when n outgrows TableSize.
		If n + ConstantTable2.ConstantHashValue(1) > GlobalState.TableSize Then
			needed = n + n + ConstantTable2.ConstantHashValue(2)
			' Sizes whose doubled request exceeds ConstantHashValue(541) skip the tables and are
			' computed directly, which bounds table memory.
			If needed > ConstantTable2.ConstantHashValue(541) Then
				useTable = ConstantTable2.ConstantHashValue(0)
			Else
				BuildTables(needed)
			End If
		End If
		' Out-of-range x is answered before any index is computed, so the table is only read for x
		' inside the row.
		If x >= n Then
			result = ConstantTable2.ConstantKeyValue(0)
		ElseIf x < ConstantTable2.ConstantHashValue(0) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf useTable = ConstantTable2.ConstantHashValue(1) Then
			' Triangular offset of row n, column x. It must agree with the running index in
			' BuildTables.
			index = CInt(n * (n + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8) + x)
			result = GlobalState.MatrixA(group - ConstantTable2.ConstantHashValue(1), index)
		Else
			' The direct path has to pick the same probability that built the matching table row.
			If group = ConstantTable2.ConstantHashValue(1) Then
				probability = GlobalState.FirstProbability
			Else
				probability = GlobalState.SecondProbability
			End If
			result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x), CDbl(n), probability)
		End If
		Return result
	End Function

	''' <summary>
	''' Point value at x, taken from the density matrix when tables are in use. Sizing and group
	''' selection work the same way as in GroupBinomialCdf.
	''' </summary>
	Public Function GroupBinomialPointProbability(ByRef x As Integer, ByRef n As Integer, ByRef group As Integer) As Double
		Dim needed As Integer
		Dim result As Double
		Dim probability As Double
		Dim index As Integer
		Dim useTable As Integer = ConstantTable2.ConstantHashValue(1)
		If n + ConstantTable2.ConstantHashValue(1) > GlobalState.TableSize Then
			needed = n + n + ConstantTable2.ConstantHashValue(2)
			If needed > ConstantTable2.ConstantHashValue(541) Then
				useTable = ConstantTable2.ConstantHashValue(0)
			Else
				BuildTables(needed)
			End If
		End If
		' useTable keeps its ConstantHashValue(1) start value unless the size check above ruled
		' the tables out.
		If useTable = ConstantTable2.ConstantHashValue(1) Then
			index = CInt(n * (n + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8) + x)
			result = GlobalState.MatrixB(group - ConstantTable2.ConstantHashValue(1), index)
		Else
			If group = ConstantTable2.ConstantHashValue(1) Then
				probability = GlobalState.FirstProbability
			Else
				probability = GlobalState.SecondProbability
			End If
			' Without tables, the point value is the cumulative value at x minus the value at the
			' previous count. At the lowest count no subtraction is needed.
			If x > ConstantTable2.ConstantHashValue(0) Then
				Dim upperTail As Double = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x), CDbl(n), probability)
				result = upperTail - BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x - ConstantTable2.ConstantHashValue(1)), CDbl(n), probability)
			Else
				result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x), CDbl(n), probability)
			End If
		End If
		Return result
	End Function

	''' <summary>
	''' Returns the cumulative value at lowest through baseValue. Through total it returns that
	''' value plus, only when secondSize exceeds firstSize, the sum over first counts of their point
	''' value times the cumulative value of the extra secondSize minus firstSize up to limit minus
	''' the count.
	''' </summary>
	Public Sub IntegrateSegment(ByRef group As Integer, ByRef unused As Double, ByRef firstSize As Integer, ByRef secondSize As Integer, ByRef lowest As Integer, ByRef limit As Integer, ByRef total As Double, ByRef baseValue As Double)
		Dim rightValue As Double
		Dim leftValue As Double
		Dim segmentSum As Double
		Dim index As Integer
		Dim upper As Integer
		Dim offset As Integer
		Dim difference As Integer
		Dim baseLeft As Double = GroupBinomialCdf(lowest, firstSize, group)
		baseValue = baseLeft
		segmentSum = ConstantTable2.ConstantKeyValue(5)
		' When firstSize is not below secondSize there is no extra part, and total equals
		' baseValue.
		If firstSize < secondSize Then
			If limit < firstSize Then
				upper = limit
			Else
				upper = firstSize
			End If
			For index = lowest + ConstantTable2.ConstantHashValue(1) To upper
				offset = limit - index
				' difference is constant inside the loop. It is the size of the part of secondSize
				' beyond firstSize.
				difference = secondSize - firstSize
				leftValue = GroupBinomialCdf(offset, difference, group)
				rightValue = GroupBinomialPointProbability(index, firstSize, group)
				segmentSum += rightValue * leftValue
			Next
		End If
		' Like AccumulateWeights, results leave only through ByRef parameters.
		total = baseLeft + segmentSum
	End Sub

	''' <summary>
	''' Rebuilds both GlobalState matrices for sizes up to size. Each row of point values is
	''' generated from its first term by adding the log-odds and a difference of cached logarithms,
	''' so each entry costs one Exp and no factorials. Both Log of each probability and Log of
	''' ConstantKeyValue(0) minus it must be finite for the entries to be usable.
	''' </summary>
	Public Sub BuildTables(ByRef size As Integer)
		Dim index As Integer
		Dim firstProbability As Double
		Dim secondProbability As Double
		Dim row As Integer
		Dim entryCount As Integer
		Dim logQFirst As Double
		Dim logQSecond As Double
		Dim logPSecond As Double
		Dim logOddsFirst As Double
		Dim cumulativeFirst As Double
		Dim densityFirst As Double
		Dim densitySecond As Double
		Dim cumulativeSecond As Double
		Dim logOddsSecond As Double
		Dim count As Double
		Dim ratio As Double
		Dim column As Integer
		Dim termFirst As Double
		Dim logPFirst As Double
		Dim termSecond As Double
		' Logarithms of the integers up to size, computed once and reused by every row.
		Dim logs(size + ConstantTable2.ConstantHashValue(1) - 1) As Double
		' TableSize is set before filling, and the lookups compare n against it to decide whether
		' to rebuild.
		GlobalState.TableSize = size
		' Number of slots in a triangle of rows up to size, computed with the same formula the
		' lookups use for offsets.
		entryCount = CInt((size + ConstantTable2.ConstantHashValue(1)) * (size + ConstantTable2.ConstantHashValue(2)) / ConstantTable2.ConstantKeyValue(8))
		firstProbability = GlobalState.FirstProbability
		secondProbability = GlobalState.SecondProbability
		' One row per group: ConstantHashValue(0) holds FirstProbability, ConstantHashValue(1)
		' holds SecondProbability. MatrixA holds cumulative values and MatrixB holds point values.
		GlobalState.MatrixA = New Double(ConstantTable2.ConstantHashValue(2) - 1, entryCount + ConstantTable2.ConstantHashValue(1) - 1) {}
		GlobalState.MatrixB = New Double(ConstantTable2.ConstantHashValue(2) - 1, entryCount + ConstantTable2.ConstantHashValue(1) - 1) {}
		For index = ConstantTable2.ConstantHashValue(1) To size
			logs(index) = System.Math.Log(CDbl(index))
		Next
		' Log of the probability and of its complement. Their difference is the per-column step
		' added in the recurrence.
		logPFirst = System.Math.Log(firstProbability)
		logPSecond = System.Math.Log(secondProbability)
		logQFirst = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - firstProbability)
		logQSecond = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - secondProbability)
		logOddsFirst = logPFirst - logQFirst
		logOddsSecond = logPSecond - logQSecond
		index = ConstantTable2.ConstantHashValue(0)
		For row = ConstantTable2.ConstantHashValue(1) To size
			count = row
			' The first term of each row is row times the log complement. The recurrence restarts
			' from it on every row.
			termFirst = count * logQFirst
			termSecond = count * logQSecond
			For column = ConstantTable2.ConstantHashValue(0) To row
				index = index + ConstantTable2.ConstantHashValue(1)
				' The first column starts a fresh running sum for the row.
				If column = 0 Then
					densityFirst = System.Math.Exp(termFirst)
					densitySecond = System.Math.Exp(termSecond)
					cumulativeFirst = densityFirst
					cumulativeSecond = densitySecond
				ElseIf column < row Then
					ratio = logs(row - column + ConstantTable2.ConstantHashValue(1)) - logs(column)
					termFirst = termFirst + logOddsFirst + ratio
					termSecond = termSecond + logOddsSecond + ratio
					densityFirst = System.Math.Exp(termFirst)
					densitySecond = System.Math.Exp(termSecond)
					cumulativeFirst += densityFirst
					cumulativeSecond += densitySecond
				Else
					densityFirst = System.Math.Exp(count * logPFirst)
					densitySecond = System.Math.Exp(count * logPSecond)
					cumulativeFirst = ConstantTable2.ConstantKeyValue(0)
					cumulativeSecond = ConstantTable2.ConstantKeyValue(0)
				End If
				' Slots are filled row by row and column by column with one running index. The
				' offset computed in GroupBinomialCdf, GroupBinomialPointProbability and CachedBinomialProbability must match
				' this order.
				GlobalState.MatrixA(ConstantTable2.ConstantHashValue(0), index) = cumulativeFirst
				GlobalState.MatrixA(ConstantTable2.ConstantHashValue(1), index) = cumulativeSecond
				GlobalState.MatrixB(ConstantTable2.ConstantHashValue(0), index) = densityFirst
				GlobalState.MatrixB(ConstantTable2.ConstantHashValue(1), index) = densitySecond
			Next
		Next
	End Sub

	''' <summary>
	''' Point value for an integer x with no table. Counts below ConstantHashValue(0) or above n
	''' give ConstantKeyValue(5). Other counts take the difference of consecutive
	''' BinomialTailProbability results.
	''' </summary>
	Public Function BinomialPointProbability(ByRef x As Integer, ByRef n As Integer, ByRef p As Double) As Double
		Dim result As Double
		If x < ConstantTable2.ConstantHashValue(0) Then
			result = ConstantTable2.ConstantKeyValue(5)
		ElseIf x <= n Then
			If x <= ConstantTable2.ConstantHashValue(0) Then
				result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), x, n, p)
			Else
				result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), x, n, p) - BinomialTailProbability(ConstantTable2.ConstantHashValue(0), x - ConstantTable2.ConstantHashValue(1), n, p)
			End If
		Else
			result = ConstantTable2.ConstantKeyValue(5)
		End If
		Return result
	End Function

	''' <summary>
	''' With flag 0, returns the cumulative value at x using ApproximationMath.IncompleteBetaRatio.
	''' Probabilities at or beyond either end of the range, and x outside it, are answered without
	''' that call.
	''' </summary>
	Public Function BinomialTailProbability(ByRef flag As Integer, ByRef x As Double, ByRef n As Double, ByRef p As Double) As Double
		Dim tail As Double
		Dim result As Double
		If flag = 0 Then
			If p <= ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(5)
			ElseIf p >= ConstantTable2.ConstantKeyValue(0) Then
				result = ConstantTable2.ConstantKeyValue(0)
			Else
				' x at or above n gives ConstantKeyValue(0). A negative x gives
				' ConstantKeyValue(5).
				If x < n Then
					If x >= ConstantTable2.ConstantKeyValue(5) Then
						tail = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.IncompleteBetaRatio(p, x + ConstantTable2.ConstantKeyValue(0), n - x)
					Else
						tail = ConstantTable2.ConstantKeyValue(5)
					End If
				Else
					tail = ConstantTable2.ConstantKeyValue(0)
				End If
				result = tail
			End If
		Else
			' Any nonzero flag returns ConstantKeyValue(0) minus the flag-0 value at x minus
			' ConstantKeyValue(0), reusing the flag-0 path once.
			result = ConstantTable2.ConstantKeyValue(0) - BinomialTailProbability(ConstantTable2.ConstantHashValue(0), x - ConstantTable2.ConstantKeyValue(0), n, p)
		End If
		Return result
	End Function

	''' <summary>
	''' With flag 0, returns the smallest count whose running sum of point values reaches target
	''' within GlobalState.Tolerance. Any other flag mirrors the problem through the complements of
	''' target and p.
	''' </summary>
	Public Function BinomialQuantile(ByRef flag As Integer, ByRef target As Double, ByRef n As Double, ByRef p As Double) As Double
		Dim cumulative As Double
		Dim logTerm As Double
		Dim logOdds As Double
		Dim logQ As Double
		Dim result As Double
		Dim previous As Double
		Dim complement As Double
		Dim count As Double
		If flag = 0 Then
			' Edge cases return n or ConstantKeyValue(5) before any Log is taken. Log would fail
			' for p at the ends of its range.
			If target > ConstantTable2.ConstantKeyValue(0) - GlobalState.Tolerance Or p > ConstantTable2.ConstantKeyValue(0) - GlobalState.Tolerance Then
				count = n
			ElseIf target <= ConstantTable2.ConstantKeyValue(5) Or p <= ConstantTable2.ConstantKeyValue(5) Or n <= ConstantTable2.ConstantKeyValue(5) Then
				count = ConstantTable2.ConstantKeyValue(5)
			Else
				complement = ConstantTable2.ConstantKeyValue(0) - p
				Dim logP As Double = System.Math.Log(p)
				logQ = System.Math.Log(complement)
				logOdds = logP - logQ
				logTerm = n * logQ
				' count starts at ConstantKeyValue(49) so the first increment lands on the branch
				' that seeds cumulative with Exp of n times logQ.
				count = ConstantTable2.ConstantKeyValue(49)
				Do
					previous = count
					count += ConstantTable2.ConstantKeyValue(0)
					' This branch must run first. cumulative is only added to afterwards, and it
					' starts from the default Double value.
					If count = ConstantTable2.ConstantKeyValue(5) Then
						cumulative = System.Math.Exp(logTerm)
					Else
						' Recurrence in logs: subtract Log(count), add the log-odds and Log(n
						' minus the previous count). The last factor is skipped once nothing of n
						' remains.
						logTerm = logTerm + logOdds - System.Math.Log(count)
						If n - previous > ConstantTable2.ConstantKeyValue(5) Then
							logTerm += System.Math.Log(n - previous)
						End If
						cumulative += System.Math.Exp(logTerm)
					End If
				Loop Until target <= cumulative + GlobalState.Tolerance
			End If
			result = count
		Else
			' The mirrored call always uses flag ConstantHashValue(0), so the recursion goes only
			' one level deep.
			result = n - BinomialQuantile(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) - target, n, ConstantTable2.ConstantKeyValue(0) - p)
		End If
		Return result
	End Function

	''' <summary>
	''' Returns ConstantKeyValue(11) when third equals ConstantKeyValue(0) or first equals second.
	''' Otherwise it packs the inputs into values and returns what NumericalMethods.BrentMinimize
	''' yields with fixed settings.
	''' </summary>
	Public Function ComputeParameterized(ByRef first As Double, ByRef second As Double, ByRef third As Double) As Double
		Dim result As Double
		Dim values(ConstantTable2.ConstantHashValue(7) - 1) As Double
		If third = ConstantTable2.ConstantKeyValue(0) Or first = second Then
			result = ConstantTable2.ConstantKeyValue(11)
		Else
			' The three inputs travel to BrentMinimize only through these slots of values.
			' ConstantHashValue(12) has to stay within the array bound set above.
			values(ConstantTable2.ConstantHashValue(1)) = first
			values(ConstantTable2.ConstantHashValue(2)) = second
			values(ConstantTable2.ConstantHashValue(12)) = third
			result = NumericalMethods.BrentMinimize(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(409), ConstantTable2.ConstantKeyValue(331), ConstantTable2.ConstantKeyValue(41), values, ConstantTable2.ConstantHashValue(451))
		End If
		Return result
	End Function

	''' <summary>
	''' Like the Group functions, but keyed by p instead of group. Mode 0 returns a point value,
	''' other modes return a cumulative value, and mode -1 clears the cache. Up to two probabilities
	''' share one private table, rebuilt whenever the size grows or p is new.
	''' </summary>
	Public Function CachedBinomialProbability(ByRef mode As Integer, ByRef x As Integer, ByRef n As Integer, ByRef p As Double) As Double
		Dim result As Double
		Dim index As Integer
		Dim entryCount As Integer
		Dim cumulativeFirst As Double
		Dim densityFirst As Double
		Dim densitySecond As Double
		Dim cumulativeSecond As Double
		' A reset leaves the result at its default and makes cachedProbFirst equal
		' ConstantKeyValue(5), which the next call reads as an empty cache.
		If mode = -1 Then
			cacheSize = ConstantTable2.ConstantHashValue(0)
			cachedProbFirst = ConstantTable2.ConstantKeyValue(5)
			cachedProbSecond = ConstantTable2.ConstantKeyValue(5)
			cachedCumulative = New Double(ConstantTable2.ConstantHashValue(2) - 1, ConstantTable2.ConstantHashValue(2) - 1) {}
			cachedDensity = New Double(ConstantTable2.ConstantHashValue(2) - 1, ConstantTable2.ConstantHashValue(2) - 1) {}
		ElseIf n = 0 Then
			result = ConstantTable2.ConstantKeyValue(5)
		Else
			Dim column As Integer
			Dim row As Integer
			Dim resolved As Integer = ConstantTable2.ConstantHashValue(0)
			' For mode 0, a p at the lower end puts all weight on x = 0, and a p at the upper end
			' puts it on x = n.
			If mode = 0 Then
				If p <= ConstantTable2.ConstantKeyValue(5) Then
					If x = 0 Then
						result = ConstantTable2.ConstantKeyValue(0)
					Else
						result = ConstantTable2.ConstantKeyValue(5)
					End If
					resolved = ConstantTable2.ConstantHashValue(1)
				ElseIf p >= ConstantTable2.ConstantKeyValue(0) Then
					If x = n Then
						result = ConstantTable2.ConstantKeyValue(0)
					Else
						result = ConstantTable2.ConstantKeyValue(5)
					End If
					resolved = ConstantTable2.ConstantHashValue(1)
				End If
			ElseIf p <= ConstantTable2.ConstantKeyValue(5) Then
				result = ConstantTable2.ConstantKeyValue(0)
				resolved = ConstantTable2.ConstantHashValue(1)
			ElseIf p >= ConstantTable2.ConstantKeyValue(0) Then
				If x < n Then
					result = ConstantTable2.ConstantKeyValue(5)
				Else
					result = ConstantTable2.ConstantKeyValue(0)
				End If
				resolved = ConstantTable2.ConstantHashValue(1)
			End If
			' Only probabilities inside the range reach the cache, so the Log calls in the rebuild
			' see finite values.
			If resolved <> ConstantTable2.ConstantHashValue(1) Then
				Dim slot As Integer
				' Exact equality is required, so a p differing only by rounding takes a new slot.
				If cachedProbFirst = p Then
					slot = ConstantTable2.ConstantHashValue(1)
				ElseIf cachedProbSecond = p Then
					slot = ConstantTable2.ConstantHashValue(2)
				Else
					slot = ConstantTable2.ConstantHashValue(0)
				End If
				Dim count As Double
				Dim ratio As Double
				Dim termFirst As Double
				Dim logPFirst As Double
				Dim logQFirst As Double
				Dim logQSecond As Double
				Dim logPSecond As Double
				Dim termSecond As Double
				Dim logOddsFirst As Double
				Dim logOddsSecond As Double
				Dim maxSize As Integer = ConstantTable2.ConstantHashValue(541)
				Dim logs() As Double
				' Sizes of ConstantHashValue(541) and above never rebuild and go to
				' BinomialTailProbability.
				If n < maxSize Then
					If cacheSize < n Or slot = ConstantTable2.ConstantHashValue(0) Then
						' Grows to twice n plus ConstantHashValue(2), but never below
						' ConstantHashValue(149). Small requests then share one reasonably sized
						' table.
						requestedSize = n + n + ConstantTable2.ConstantHashValue(2)
						If requestedSize < ConstantTable2.ConstantHashValue(149) Then
							requestedSize = ConstantTable2.ConstantHashValue(149)
						End If
						' cacheSize never shrinks here, so a new p rebuilds at the larger of the
						' old and requested sizes.
						If cacheSize < requestedSize Then
							cacheSize = requestedSize
						End If
						' After a reset both slots take the new p. Afterwards new probabilities
						' replace the first and second slot in turn, as chosen by cacheToggle.
						If slot = 0 Then
							If cachedProbFirst = ConstantTable2.ConstantKeyValue(5) Then
								cachedProbFirst = p
								cachedProbSecond = p
								slot = ConstantTable2.ConstantHashValue(1)
							ElseIf cacheToggle = 0 Then
								cacheToggle = ConstantTable2.ConstantHashValue(1)
								cachedProbFirst = p
								slot = ConstantTable2.ConstantHashValue(1)
							Else
								cacheToggle = ConstantTable2.ConstantHashValue(0)
								cachedProbSecond = p
								slot = ConstantTable2.ConstantHashValue(2)
							End If
						End If
						' The whole table is rebuilt for both slots, using the same recurrence and
						' triangular layout as BuildTables, including the exact
						' ConstantKeyValue(0) at each row's end.
						ReDim logs(cacheSize + ConstantTable2.ConstantHashValue(1) - 1)
						entryCount = CInt((cacheSize + ConstantTable2.ConstantHashValue(1)) * (cacheSize + ConstantTable2.ConstantHashValue(2)) / ConstantTable2.ConstantKeyValue(8))
						cachedCumulative = New Double(ConstantTable2.ConstantHashValue(2) - 1, entryCount + ConstantTable2.ConstantHashValue(1) - 1) {}
						cachedDensity = New Double(ConstantTable2.ConstantHashValue(2) - 1, entryCount + ConstantTable2.ConstantHashValue(1) - 1) {}
						For index = ConstantTable2.ConstantHashValue(1) To cacheSize
							logs(index) = System.Math.Log(CDbl(index))
						Next
						logPFirst = System.Math.Log(cachedProbFirst)
						logPSecond = System.Math.Log(cachedProbSecond)
						logQFirst = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - cachedProbFirst)
						logQSecond = System.Math.Log(ConstantTable2.ConstantKeyValue(0) - cachedProbSecond)
						logOddsFirst = logPFirst - logQFirst
						logOddsSecond = logPSecond - logQSecond
						index = ConstantTable2.ConstantHashValue(0)
						For row = ConstantTable2.ConstantHashValue(1) To cacheSize
							count = row
							termFirst = count * logQFirst
							termSecond = count * logQSecond
							For column = ConstantTable2.ConstantHashValue(0) To row
								index = index + ConstantTable2.ConstantHashValue(1)
								If column = 0 Then
									densityFirst = System.Math.Exp(termFirst)
									densitySecond = System.Math.Exp(termSecond)
									cumulativeFirst = densityFirst
									cumulativeSecond = densitySecond
								ElseIf column < row Then
									ratio = logs(row - column + ConstantTable2.ConstantHashValue(1)) - logs(column)
									termFirst = termFirst + logOddsFirst + ratio
									termSecond = termSecond + logOddsSecond + ratio
									densityFirst = System.Math.Exp(termFirst)
									densitySecond = System.Math.Exp(termSecond)
									cumulativeFirst += densityFirst
									cumulativeSecond += densitySecond
								Else
									densityFirst = System.Math.Exp(count * logPFirst)
									densitySecond = System.Math.Exp(count * logPSecond)
									cumulativeFirst = ConstantTable2.ConstantKeyValue(0)
									cumulativeSecond = ConstantTable2.ConstantKeyValue(0)
								End If
								cachedCumulative(ConstantTable2.ConstantHashValue(0), index) = cumulativeFirst
								cachedCumulative(ConstantTable2.ConstantHashValue(1), index) = cumulativeSecond
								cachedDensity(ConstantTable2.ConstantHashValue(0), index) = densityFirst
								cachedDensity(ConstantTable2.ConstantHashValue(1), index) = densitySecond
							Next
						Next
					End If
				End If
				' Lookups use the same triangular offset as the rebuild. Outside the table, the
				' point value falls back to a difference of tails.
				If mode = 0 Then
					If n <= cacheSize And n < maxSize Then
						index = CInt(n * (n + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8) + x)
						result = cachedDensity(slot - ConstantTable2.ConstantHashValue(1), index)
					ElseIf x > ConstantTable2.ConstantHashValue(0) Then
						Dim upperTail As Double = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x), CDbl(n), p)
						result = upperTail - BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x - ConstantTable2.ConstantHashValue(1)), CDbl(n), p)
					Else
						result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x), CDbl(n), p)
					End If
				ElseIf n <= cacheSize And slot <> ConstantTable2.ConstantHashValue(0) Then
					index = CInt(n * (n + ConstantTable2.ConstantHashValue(1)) / ConstantTable2.ConstantKeyValue(8) + x)
					result = cachedCumulative(slot - ConstantTable2.ConstantHashValue(1), index)
				Else
					result = BinomialTailProbability(ConstantTable2.ConstantHashValue(0), CDbl(x), CDbl(n), p)
				End If
			End If
		End If
		Return result
	End Function

	''' <summary>
	''' Outputs go through ByRef parameters. margin is Abs of the StandardNormalQuantile at alpha
	''' over ConstantKeyValue(8), times the square root of p times its complement over n. lower and
	''' upper are p minus and plus margin, clamped between ConstantKeyValue(5) and
	''' ConstantKeyValue(0).
	''' </summary>
	Public Sub ComputeBounds(ByRef n As Integer, ByRef p As Double, ByRef alpha As Double, ByRef margin As Double, ByRef lower As Double, ByRef upper As Double)
		Dim z As Double
		' All three outputs keep ConstantKeyValue(9) when p is not above ConstantKeyValue(5) or n
		' is not above ConstantHashValue(0).
		margin = ConstantTable2.ConstantKeyValue(9)
		lower = ConstantTable2.ConstantKeyValue(9)
		upper = ConstantTable2.ConstantKeyValue(9)
		If p > ConstantTable2.ConstantKeyValue(5) And n > ConstantTable2.ConstantHashValue(0) Then
			' Abs makes z non-negative whichever tail the quantile falls in, so lower never
			' exceeds upper before clamping.
			z = System.Math.Abs(ApproximationMath.StandardNormalQuantile(alpha / ConstantTable2.ConstantKeyValue(8)))
			margin = z * System.Math.Sqrt(System.Math.Abs(p * (ConstantTable2.ConstantKeyValue(0) - p) / n))
			lower = p - margin
			upper = p + margin
			' Each bound is clamped at both ends separately, because a margin can push either one
			' past either end.
			If lower < ConstantTable2.ConstantKeyValue(5) Then
				lower = ConstantTable2.ConstantKeyValue(5)
			End If
			If lower > ConstantTable2.ConstantKeyValue(0) Then
				lower = ConstantTable2.ConstantKeyValue(0)
			End If
			If upper < ConstantTable2.ConstantKeyValue(5) Then
				upper = ConstantTable2.ConstantKeyValue(5)
			End If
			If upper > ConstantTable2.ConstantKeyValue(0) Then
				upper = ConstantTable2.ConstantKeyValue(0)
			End If
		End If
	End Sub
End Module
