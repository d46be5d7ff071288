' The product's name, version and copyright, which the admin desktop's product widget shows.
<Assembly: Reflection.AssemblyProduct("Tordevik CMS")>
<Assembly: Reflection.AssemblyCopyright("Copyright © Tordevik")>
<Assembly: Reflection.AssemblyVersion("1.0.0.0")>
