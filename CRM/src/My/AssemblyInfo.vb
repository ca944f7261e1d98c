' The tests (tests/CrmStartTests.vb) drive the program's forms and modules from behind the licence check.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
