' The tests reach the program's modules (modOE) as the forms do.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("solvelix.Tests")>
