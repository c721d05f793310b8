' The program's tests reach the forms' default instances (My.Forms), as the program's own code does.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("calvaTix.Tests")>
