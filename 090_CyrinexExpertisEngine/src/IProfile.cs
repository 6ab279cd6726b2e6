using System;

namespace Cyrinex.Expertis.Engine
{
    /// <summary>
    /// Clase para Definir las entidades que pueden contener perfil
    /// </summary>
    public interface IProfile
    {
        /// <summary>
        /// The profile type decides whether GetProfileFilter needs complex link fields.
        /// </summary>
        ProfileType GetProfileType(string entity);
        ProfileFilter GetProfileFilter(string entity, Guid userId);
    }
}
