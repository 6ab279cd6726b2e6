using System.Xml.Serialization;

namespace Manager.Models
{
    /// <summary>
    /// One column of a saved grid layout (see GridLayout): the values the Shell's grids write for
    /// it, and its caption, which is not stored.
    /// </summary>
    public class ColumnLayout
    {
        public string Key { get; set; }

        public bool Visible { get; set; }

        public long Width { get; set; }

        public string AggregateFunction { get; set; }

        public int Position { get; set; }

        /// <summary>
        /// The column's name in the user's language; set by Initialise.
        /// </summary>
        [XmlIgnore]
        public string Caption { get; private set; }

        /// <summary>
        /// Runs after the column was read from the XML: gives it its caption, the translation of
        /// its key.
        /// </summary>
        public void Initialise()
        {
            Caption = string.IsNullOrEmpty(Key) ? Key : LocalisationProvider.GetLocalisedText(Key);
        }
    }
}
