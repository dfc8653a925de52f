' The test project reaches the program's Friend modules (ApproximationMath, PanelLayoutHelper, ...).
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("PASS2025.Tests")>
