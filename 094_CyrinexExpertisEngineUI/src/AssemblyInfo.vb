Imports System.Reflection
Imports System.Runtime.InteropServices

' ExpertisApp.ProductId reads the product of the running Shell from this GuidAttribute; it is the
' Shell's product (LicenseInfo.ExpertisShellProductId).
<Assembly: AssemblyTitle("Expertis.Engine.UI.Shell")>
<Assembly: AssemblyProduct("Expertis")>
<Assembly: Guid("6f1f3c52-9a0e-4d1b-8c47-2b5e93a1d7c4")>
<Assembly: AssemblyVersion("5.5.0.0")>
<Assembly: AssemblyFileVersion("5.5.0.0")>
