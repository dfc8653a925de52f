Imports System.Runtime.CompilerServices

' The tests and the help data generator use the index reader, writer and ini helpers.
<Assembly: InternalsVisibleTo("PASS2025.Tests")>
<Assembly: InternalsVisibleTo("HelpDataGenerator")>
