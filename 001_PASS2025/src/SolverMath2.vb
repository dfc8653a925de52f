''' <summary>
''' Holds private enumerations for model kinds, signs, a result mode and solver stages, each member
''' given an explicit integer value.
''' </summary>
Module SolverMath2
	Private Enum ModelKind
		D = 0
		Mean = 1
		Kurtosis = 2
		Covariance = 3
	End Enum

	Private Enum SignKind
		Positive = 0
		Negative = 1
	End Enum

	Private Enum ResultMode
		D = 0
	End Enum

	Private Enum SolverStage
		Initial = 1
		Ready = 2
		''' <summary>
		''' Fitting is 6 and Sampling 5, so ordering stages by value differs from the order they are
		''' listed in.
		''' </summary>
		Fitting = 6
		Sampling = 5
		Residual = 11
		Penalty = 12
		Bounded = 13
		FinalRange = 16

		Derivative = 7
		Converged = 8
	End Enum

End Module
