Imports System.Reflection
Imports System.Runtime.InteropServices

' Allgemeine Informationen über eine Assembly werden über die folgenden
' Attribute gesteuert.

<Assembly: AssemblyTitle("SF FixFotokalender")>
<Assembly: AssemblyDescription("Fotokalender mit Bildern, Feiertagen und Terminen")>
<Assembly: AssemblyCompany("Musterfirma")>
<Assembly: AssemblyProduct("SF FixFotokalender")>
<Assembly: AssemblyCopyright("Copyright © Musterfirma")>
<Assembly: AssemblyTrademark("")>

<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("2.0.0.0")>
<Assembly: AssemblyFileVersion("2.0.0.0")>

' Die Tests unter tests/ rufen ModuleInit, My.Settings und die Formulare auf.
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("SFFixFotokalender.Tests")>
