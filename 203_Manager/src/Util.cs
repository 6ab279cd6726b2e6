/*
 * Static helpers shared by the manager views: a menu lookup with an empty first choice, a model
 * list built through reflection, WPF images made from icons, a per-type cache of model properties,
 * and XML loading and serialization of an extensibility schema. GetDocumentFromStream and
 * DeserializeExtensibility rewind their input stream themselves. A stream just written by
 * SerializeExtensibility, which ends at its last byte, can therefore be passed to either one
 * directly. Nothing supplies a non-null key for the empty menu entry.
 */
namespace Manager
{
    using System;
    using System.Linq;
    using System.Collections.Generic;
    using System.Reflection;
    using System.Windows.Media.Imaging;
    using System.Xml.Serialization;
    using System.Xml;
    using System.IO;

    using Manager.Models;
    using Cyrinex.Expertis.Engine.UI;
    using Cyrinex.Expertis.Engine.SystemDataObjects;

    internal static class Util
    {
        /// <summary>
        /// Filled on demand by GetModelProperties, one entry per model type, and never cleared.
        /// </summary>
        public static readonly Dictionary<Type, IQueryable<ModelProperties>> ModelProperties = new Dictionary<Type, IQueryable<ModelProperties>>();

        public static Dictionary<object, string> GetCompleteMenuListWithNullValue()
        {
            // Sorted by description before insertion. A duplicate MenuItemID makes Dictionary.Add
            // throw.
            List<MenuItem> menuItems = MenuDesignHelper.GetMenuList().OrderBy(item => item.MenuItemDesc).ToList();
            Dictionary<object, string> menuList = new Dictionary<object, string>();
            // Dictionary keys cannot be null, so the blank "no menu" choice is keyed by the
            // Nothing sentinel.
            menuList.Add(Nothing.Value, "");
            foreach (var menuItem in menuItems)
            {
                menuList.Add(menuItem.MenuItemID, menuItem.MenuItemDesc);
            }

            return menuList;
        }

        public static System.Collections.IList GetCollection(Type modelType)
        {
            MethodInfo method = GetCollectionInvokeMethodInfo(modelType);
            // The method is static, so it is invoked with no target and no arguments. A result
            // that is not an IList throws on the cast. If GetMethod finds nothing,
            // MakeGenericMethod is called on null and throws.
            return (System.Collections.IList)method.Invoke(null, new Object[0]);
        }

        private static MethodInfo GetCollectionInvokeMethodInfo(Type type)
        {
            return typeof(Util).GetMethod("GetCollectionInvoke", BindingFlags.Static | BindingFlags.NonPublic)
                .MakeGenericMethod(new Type[] { type });
        }

        public static BitmapImage GetImage(string fileName)
        {
            // Null or empty names give null, not the placeholder icon.
            if (string.IsNullOrEmpty(fileName)) return null;

            System.Drawing.Icon icon = ExpertisApp.GetIcon(fileName, null);
            if (icon == null)
            {
                // An icon that cannot be found falls back to the packaged unknown.ico.
                return new System.Windows.Media.Imaging.BitmapImage(new System.Uri("pack://application:,,,/themes/images/unknown.ico"));
            }

            // The stream is left open because it becomes the BitmapImage's StreamSource.
            MemoryStream stream = new MemoryStream();
            using (System.Drawing.Bitmap bmp = icon.ToBitmap())
            {
                bmp.Save(stream, System.Drawing.Imaging.ImageFormat.Png);
            }

            BitmapImage result = new BitmapImage();
            result.BeginInit();
            // Saving leaves the position at the end, so without this rewind the decoder would read
            // no data.
            stream.Seek(0, System.IO.SeekOrigin.Begin);
            result.StreamSource = stream;
            result.EndInit();
            return result;
        }

        public static IQueryable<ModelProperties> GetModelProperties(Type type)
        {
            // Only the query is cached. Where and Select are deferred, so each enumeration repeats
            // the attribute check and creates new ModelProperties objects. The check also counts
            // ModelColumnAttribute inherited from base members.
            if (!ModelProperties.ContainsKey(type))
            {
                IQueryable<ModelProperties> properties = type.GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(pi => pi.GetCustomAttributes(typeof(ModelColumnAttribute), true).Length > 0)
                .Select(pi => new ModelProperties(pi)).AsQueryable();

                ModelProperties.Add(type, properties);
            }

            return ModelProperties[type];
        }

        public static XmlDocument GetDocumentFromStream(Stream inputStream)
        {
            XmlDocument xmlDocument = new XmlDocument();
            // With no resolver, external DTDs and entities are not fetched. Whitespace nodes are
            // kept as they are.
            xmlDocument.XmlResolver = null;
            xmlDocument.PreserveWhitespace = true;
            // Requires a seekable stream and always reads from its start.
            inputStream.Position = 0;

            xmlDocument.Load(inputStream);
            return xmlDocument;
        }

        public static MemoryStream SerializeExtensibility(ExtensibilitySchema extensibilitySchema)
        {
            var memoryStream = new MemoryStream();

            XmlSerializer serializer = new XmlSerializer(extensibilitySchema.GetType());
            serializer.Serialize(memoryStream, extensibilitySchema);

            // The returned stream is positioned at its end.
            return memoryStream;
        }

        public static ExtensibilitySchema DeserializeExtensibility(Stream inputStream)
        {
            inputStream.Position = 0;
            XmlSerializer serializer = new XmlSerializer(typeof(ExtensibilitySchema));

            // A document that contains a DTD makes the reader throw instead of being processed.
            XmlReaderSettings settings = new XmlReaderSettings { DtdProcessing = DtdProcessing.Prohibit, XmlResolver = null };
            ExtensibilitySchema extensibilitySchema;
            using (XmlReader reader = XmlReader.Create(inputStream, settings))
            {
                extensibilitySchema = (ExtensibilitySchema)serializer.Deserialize(reader);
            }

            return extensibilitySchema;
        }
    }

    /// <summary>
    /// The private constructor makes Value the only instance, so equality tests against it are by
    /// reference.
    /// </summary>
    public sealed class Nothing
    {
        private Nothing() { }

        public static readonly Nothing Value = new Nothing();
    }
}
