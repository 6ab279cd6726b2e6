/*
 * Loads a country record by its key into public fields, either from a row handed straight to the
 * base constructor or by looking the key up through Pais. Fill uses only the first key element and
 * copies the first returned row through the DataRow overload of Fill. When no row comes back, it
 * raises an application error.
 */
#pragma warning disable 1591
namespace Cyrinex.Expertis.Business.General
{
    
    
    /// <summary>
    /// Clase PaisInfo
    /// </summary>
    public class PaisInfo : ClassEntityInfo
    {
        
        public PaisInfo()
        {
        }
        
        public PaisInfo(System.Data.DataRow data) : 
                base(data)
        {
        }
        
        public PaisInfo(string IDPais)
        {
            this.Fill(new object[] {
                        IDPais});
        }
        
        public string IDPais = default(string);
        
        public string DescPais = default(string);
        
        public bool Extranjero = default(bool);
        
        public bool CEE = default(bool);
        
        public bool CanariasCeutaMelilla = default(bool);
        
        public string Abreviatura = default(string);
        
        public string CodigoISO = default(string);
        
        public string CodigoISOAlfa3 = default(string);

        /// <summary>
        /// SEPA is initialised to false explicitly, which matches the default value the other
        /// fields receive.
        /// </summary>
        public bool SEPA = false;

        public override void Fill(params object[] PrimaryKey)
        {
            Pais obj = new Pais();
            System.Data.DataTable dt;
            dt = obj.SelOnPrimaryKey(new object[] {
                        PrimaryKey[0]});
            if ((dt.Rows.Count > 0))
            {
                this.Fill(dt.Rows[0]);
            }
            else
            {
                // The missing key is converted to a string and quoted, then passed as the message
                // argument.
                Cyrinex.Expertis.Engine.BE.ApplicationService.GenerateError("El Pais | no existe.", new object[] {
                            Cyrinex.Expertis.Engine.Global.Quoted(Microsoft.VisualBasic.CompilerServices.Conversions.ToString(PrimaryKey[0]))});
            }
        }
    }
}
