using System;

namespace Cyrinex.Expertis.Engine.BE
{
    /// <summary>
    /// Filtro de perfil del usuario para los informes de una entidad. Con un filtro horizontal,
    /// ReportViewName nombra la vista creada con ese filtro sobre la que se lanza el informe.
    /// </summary>
    [Serializable]
    public class ProfileFilterReport
    {
        public ProfileFilterReport(ProfileFilter profileFilter)
        {
            Profilefilter = profileFilter;
        }

        public ProfileFilter Profilefilter { get; private set; }

        public string ReportViewName { get; set; }
    }
}
