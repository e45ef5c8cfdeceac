Imports System.Reflection
Imports System.Resources


<Assembly: AssemblyTitle("QuadaTix")>
<Assembly: AssemblyDescription("")>
<Assembly: AssemblyCompany("")>
<Assembly: AssemblyProduct("QuadaTix")>
<Assembly: AssemblyCopyright("Copyright ©  2008")>
<Assembly: AssemblyTrademark("")>

#If Not LITEBUILD Then
<Assembly: NeutralResourcesLanguageAttribute("en")>
#End If

<Assembly: CLSCompliant(False)>
<Assembly: AssemblyVersion("24.20.1.39201")>
