' General Information about an assembly is controlled through the following
' set of attributes. Change these attribute values to modify the information
' associated with an assembly.

<Assembly: Global.System.Reflection.AssemblyTitle("QwikSecure")>
<Assembly: Global.System.Reflection.AssemblyDescription("Hides folders and files behind a password.")>
<Assembly: Global.System.Reflection.AssemblyProduct("QwikSecure")>
<Assembly: Global.System.Reflection.AssemblyCopyright("Copyright © QwikSecure")>
<Assembly: Global.System.Reflection.AssemblyVersion("1.0.0.0")>
<Assembly: Global.System.Reflection.AssemblyFileVersion("1.0.0.0")>
<Assembly: Global.System.Runtime.CompilerServices.InternalsVisibleTo("QwikSecure.Tests")>
