' The tests (tests/Tests.vbproj) reach the program's Friend modules and form controls.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
