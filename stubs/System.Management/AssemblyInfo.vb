' Stand-in for System.Management: a version of its own and no public key, so it is never mistaken
' for the framework's strong-named assembly.
<Assembly: System.Reflection.AssemblyVersion("0.1.0.0")>
