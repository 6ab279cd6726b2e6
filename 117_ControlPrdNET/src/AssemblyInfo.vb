' ExpertisApp.ProductId reads the product of the running program from this GuidAttribute: the
' shop-floor terminal is a product of its own (an additional product of the licence; an unlicensed one
' logs in as the Shell's product, ApplicationService.CheckLicensedProduct).
<Assembly: System.Reflection.AssemblyTitle("ControlPrdNET")>
<Assembly: System.Reflection.AssemblyProduct("Expertis")>
<Assembly: System.Runtime.InteropServices.Guid("5f287a20-7014-4a6c-aa6a-1c70178795af")>
