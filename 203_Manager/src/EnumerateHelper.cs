/*
 * Maps enumeration values to display models. Each lookup first asks ModelRepository for stored
 * Enumerate rows whose name matches the enum type's name. If no rows are found, the models are
 * built from the enum's own members, with a space inserted before each later capital letter to
 * make a readable label. GetEnumValue turns a member name back into its integer value for that
 * fallback.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using Manager.Models;
using Manager.UIModels;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager
{
    /// <summary>
    /// Clase helper de enumerados
    /// </summary>
    public static class EnumerateHelper
    {
        #region Methods

        #region GetEnum

        /// <summary>
        /// GetEnum, obtener un enumerado
        /// </summary>
        /// <typeparam name="TEnum">Type</typeparam>
        /// <param name="value">valor</param>
        /// <returns>EnumUIModel</returns>
        public static EnumUIModel GetEnum<TEnum>(int value)
        {
            // A stored row wins over the CLR enum, so labels kept in the repository override the
            // generated ones.
            EnumUIModel enumerate = GetEnum(typeof(TEnum).Name, value);

            // A null result from the repository is the only thing that triggers the generated
            // fallback.
            if (enumerate == null)
            {
                var regExp = new Regex("[A-Z]");
                // The replace starts at index 1, so the first capital gets no space: "OrdenCompra"
                // becomes "Orden Compra", while "Alta" is left unchanged.
                var names = Enum.GetNames(typeof(TEnum)).Select(s => new EnumName() { Name = s, Description = regExp.Replace(s, " $&", int.MaxValue, 1) }).ToList();

                foreach (var name in names)
                {
                    // The value is found from Name, the raw member name, not from the spaced
                    // Description.
                    int currentValue = GetEnumValue(typeof(TEnum), name.Name);
                    if (currentValue == value)
                    {
                        var model = new EnumUIModel(new Enumerate());
                        model.InitialiseNewData();
                        model.EnumName = typeof(TEnum).Name;
                        model.EnumMember = name.Description;
                        model.Value = currentValue;
                        return model;
                    }
                }

                // Reached when no member has the requested value. The result has no EnumMember,
                // and its Value is int.MaxValue, the same sentinel GetEnumValue returns for a
                // missing name.
                enumerate = new EnumUIModel() { EnumName = "Valor desconocido", Value = int.MaxValue };
            }

            return enumerate;
        }

        /// <summary>
        /// GetEnum, obtener el enum por nombre y valor
        /// </summary>
        /// <param name="name">Nombre del enumerado</param>
        /// <param name="value">valor</param>
        /// <returns>EnumUIModel</returns>
        public static EnumUIModel GetEnum(string name, int value)
        {
            // The name match ignores case and skips rows with a null NombEnum. FirstOrDefault
            // returns null when nothing matches.
            var list = from e in ModelRepository.GetList<Enumerate>(enumerate => enumerate.NombEnum != null && enumerate.NombEnum.Equals(name, StringComparison.InvariantCultureIgnoreCase) && enumerate.Valor == value)
                       select new EnumUIModel(e);
            return list.FirstOrDefault();
        }

        #endregion GetEnum

        #region GetEnumList

        /// <summary>
        /// GetEnumList
        /// </summary>
        /// <typeparam name="TEnum">Type</typeparam>
        /// <returns>IEnumerable</returns>
        public static System.Collections.IEnumerable GetEnumList<TEnum>()
        {
            var returnList = GetEnumList(typeof(TEnum).Name);

            // GetEnumList(string) returns an empty list rather than null when nothing is stored,
            // so the Count check is what actually selects the generated fallback.
            if (returnList == null || (returnList is List<EnumUIModel> && (returnList as List<EnumUIModel>).Count == 0))
            {
                var regExp = new Regex("[A-Z]");
                var names = Enum.GetNames(typeof(TEnum)).Select(s => regExp.Replace(s, " $&", int.MaxValue, 1)).ToList();
                returnList = new List<EnumUIModel>();
                // Each value is the enumeration's own value for the member found at the same
                // position in declaration order.
                int i = 0;
                names.ForEach((item) =>
                {
                    var enumerate = new EnumUIModel(new Enumerate());
                    enumerate.InitialiseNewData();
                    enumerate.EnumName = typeof(TEnum).Name;
                    enumerate.EnumMember = item;
                    enumerate.Value = GetEnumValue(typeof(TEnum), Enum.GetNames(typeof(TEnum))[i++]);
                    (returnList as List<EnumUIModel>).Add(enumerate);
                });

                // Sorting by label happens after each Value is assigned, so every item keeps its
                // own member's value. For example, members Zeta=1 and Alfa=2 come out as Alfa(2),
                // Zeta(1).
                if (returnList is List<EnumUIModel>)
                { returnList = (returnList as List<EnumUIModel>).OrderBy((e) => e.EnumMember).ToList(); }
            }

            return returnList;
        }

        /// <summary>
        /// GetEnumList
        /// </summary>
        /// <param name="name">Nombre del enumerado de base de datos</param>
        /// <returns>IEnumerable</returns>
        public static System.Collections.IEnumerable GetEnumList(string name)
        {
            // In design mode a single placeholder item is returned and the repository is never
            // queried.
            if (DesignHelper.IsInDesignModeStatic)
            {
                return new List<EnumUIModel>()
                {new EnumUIModel(){EnumName = name,
                    EnumMember = "DesignTime"
                }};
            }

            List<EnumUIModel> lst = new List<EnumUIModel>();

            var list = (from e in ModelRepository.GetList<Enumerate>
                          (e => e.NombEnum != null && e.NombEnum.Equals(name, StringComparison.InvariantCultureIgnoreCase))
                        select e);

            // When nothing matches, the list is simply empty, so this method returns a non-null
            // list on every path.
            if (list != null && list.Count() > 0)
            {
                foreach (var item in list)
                {
                    EnumUIModel itemModel = new EnumUIModel(item);
                    itemModel.InitialiseNewData();
                    lst.Add(itemModel);
                }
            }

            return lst;
        }

        #endregion GetEnumList

        #region GetEnumValue

        /// <summary>
        /// GetEnumValue
        /// </summary>
        /// <param name="enumType">enumType</param>
        /// <param name="memberName">memberName</param>
        /// <returns>int</returns>
        private static int GetEnumValue(Type enumType, string memberName)
        {
            // int.MaxValue is the result when no member name matches.
            int result = int.MaxValue;
            var names = Enum.GetNames(enumType).ToList();

            foreach (var name in names)
            {
                // The comparison ignores case, so "alta" finds a member named "Alta"; the first
                // name that matches is used.
                if (name.Equals(memberName, StringComparison.InvariantCultureIgnoreCase))
                {
                    // Enum.Parse returns a boxed enum value, which is unboxed to int here.
                    result = (int)Enum.Parse(enumType, name);
                    return result;
                }
            }

            return result;
        }

        #endregion GetEnumValue

        #endregion Methods

        #region Structs

        /// <summary>
        /// Structura para encapsular el nombre de enum y la descripción por defecto
        /// </summary>
        private struct EnumName
        {
            /// <summary>
            /// Name holds the raw member name used for value lookup, and Description holds the
            /// spaced label that becomes EnumMember.
            /// </summary>
            public string Name;
            public string Description;
        }
        #endregion
    }
}
