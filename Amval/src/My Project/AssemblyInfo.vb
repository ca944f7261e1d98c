' The tests drive the forms through their controls.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Tests")>
