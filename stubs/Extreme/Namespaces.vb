' Small working replacement for the Extreme Optimization numerical library: the namespaces the
' program imports without using anything from them. Each holds one internal marker so that the
' namespace exists in the assembly's metadata and the callers' Imports lines resolve.

Namespace Extreme.Numerics
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace Extreme.Statistics
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace Extreme.Mathematics
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace Extreme.Mathematics.Curves
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace Extreme.Mathematics.Optimization
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace Extreme.Mathematics.Optimization.TestProblems
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace Extreme.Mathematics.Random
    Friend Module NamespaceMarker
    End Module
End Namespace
