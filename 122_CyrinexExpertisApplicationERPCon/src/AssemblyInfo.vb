' ExpertisApp.ProductId reads the product of the running program from this GuidAttribute: the
' warehouse terminal is a product of its own (an additional product of the licence; an unlicensed one
' logs in as the Shell's product, ApplicationService.CheckLicensedProduct).
<Assembly: System.Reflection.AssemblyTitle("Expertis.Application.ERP.ControlAlm")>
<Assembly: System.Reflection.AssemblyProduct("Expertis")>
<Assembly: System.Runtime.InteropServices.Guid("f74fe6fb-6102-4587-9ec5-f9107b261aba")>
