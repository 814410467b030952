Imports System
Imports System.Reflection
Imports System.Runtime.InteropServices

' General Information about an assembly is controlled through the following
' set of attributes. My.Application.Info reads them; the update check sends the title,
' the product name and the version.

<Assembly: AssemblyTitle("HappyFish")>
<Assembly: AssemblyDescription("Podcast and RSS feed reader")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("HappyFish")>
<Assembly: AssemblyCopyright("")>
<Assembly: AssemblyTrademark("")>

<Assembly: ComVisible(False)>

<Assembly: AssemblyVersion("1.4.0.5")>
<Assembly: AssemblyFileVersion("1.4.0.5")>
