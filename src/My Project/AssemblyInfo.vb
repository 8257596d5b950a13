Imports System.Reflection
Imports System.Runtime.CompilerServices

<Assembly: AssemblyTitle("LanroTia")>
<Assembly: AssemblyProduct("LanroTia")>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: InternalsVisibleTo("LanroTia.Tests")>
