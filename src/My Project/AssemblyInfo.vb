Imports System.Reflection
Imports System.Runtime.InteropServices

<Assembly: AssemblyTitle("DallaNix")>
<Assembly: AssemblyDescription("Fatturazione elettronica FatturaPA")>
<Assembly: AssemblyCompany("DallaNix")>
<Assembly: AssemblyProduct("DallaNix")>
<Assembly: ComVisible(False)>
<Assembly: AssemblyVersion("1.0.0.0")>
<Assembly: AssemblyFileVersion("1.0.0.0")>
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("DallaNix.Tests")>
