Imports System.Runtime.CompilerServices

' The suite builds without generated assembly attributes (Directory.Build.props), so the test
' project's access to the Friend modules and forms is granted here.
<Assembly: InternalsVisibleTo("ZendaTia.Tests")>
