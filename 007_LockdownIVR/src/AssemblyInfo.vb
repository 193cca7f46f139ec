Imports System.Reflection
Imports System.Runtime.CompilerServices

' Information about this assembly is defined by the following
' attributes. 
'
' change them to the information which is associated with the assembly
' you compile.

' The assembly version has following format :
'
' Major.Minor.Build.Revision
'
' You can specify all values by your own or you can build default build
' and revision numbers with the '*' character (the default):

<Assembly: AssemblyVersion("1.0.*")> 
