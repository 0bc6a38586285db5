Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("Organizer")>
<Assembly: AssemblyDescription("Produktseite:http://www.elrador.example/organizer.html")>
<Assembly: AssemblyCompany("elrador")>
<Assembly: AssemblyProduct("Organizer")>
<Assembly: AssemblyCopyright("Copyright © elrador")>
<Assembly: AssemblyTrademark("")>
<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("2.0.1.0")>
<Assembly: AssemblyFileVersion("2.0.1.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Organizer.Tests")>
