// Stands in for the Janus GridEX layouts (Janus.Windows.GridEX.GridEXLayout) and the layout references of
// Janus.Windows.Common.Layouts. A layout string is the XML this program's designers hold inline
// (<GridEXLayoutData><RootTable><Columns Collection="true"><Column0 ID="..."><Caption>...</Caption>...);
// it is read into the grid's root table and written back from it.
using System;
using System.Collections;
using System.ComponentModel;
using System.Globalization;
using System.Reflection;
using System.Text;
using System.Xml;

namespace Janus.Windows.GridEX
{
    public class GridEXLayout : ICloneable
    {
        public GridEXLayout() { }
        public string LayoutString { get; set; }
        public string Key { get; set; }
        public string Name { get; set; }
        public string Description { get; set; }
        public object Tag { get; set; }
        public bool IsCurrentLayout { get; set; }
        public Janus.Windows.Common.Layouts.JanusLayoutReferenceCollection LayoutReferences { get; } = new Janus.Windows.Common.Layouts.JanusLayoutReferenceCollection();
        public object Clone() { return new GridEXLayout { LayoutString = LayoutString, Key = Key, Name = Name, Description = Description, Tag = Tag }; }
        public string GetXmlString() { return LayoutString; }
        public void LoadXmlString(string xml) { LayoutString = xml; }
    }

    public class GridEXLayoutCollection : CollectionBase
    {
        public GridEXLayout this[int index] { get { return (GridEXLayout)List[index]; } }
        public GridEXLayout this[string key] { get { foreach (GridEXLayout l in List) if (string.Equals(l.Key, key, StringComparison.OrdinalIgnoreCase)) return l; return null; } }
        public GridEXLayout Add(GridEXLayout l) { List.Add(l); return l; }
        public void AddRange(GridEXLayout[] ls) { foreach (var l in ls) Add(l); }
        public void Remove(GridEXLayout l) { List.Remove(l); }
    }

    /// <summary>Reads and writes layout strings against a grid's root table and options.</summary>
    internal static class LayoutSerializer
    {
        public static void Load(GridEX grid, string xml)
        {
            var doc = new XmlDocument();
            try { doc.LoadXml(xml); } catch (XmlException) { return; }
            var root = doc.DocumentElement;
            if (root == null) return;
            foreach (XmlNode n in root.ChildNodes)
            {
                if (!(n is XmlElement e)) continue;
                if (e.Name == "RootTable") LoadTable(grid.RootTable, e);
                else if (e.Name == "FormatStyles") LoadFormatStyles(grid.FormatStyles, e);
                else if (e.Name == "ImageList" || e.Name == "LayoutReferences") continue;
                else if (e.Name == "DropDowns") LoadDropDowns(grid, e);
                else SetProperty(grid, e);
            }
            // a column names its drop-down by key (<DropDown>key</DropDown>)
            var rootCols = root["RootTable"] == null ? null : root["RootTable"]["Columns"];
            if (rootCols != null)
                foreach (XmlNode cn in rootCols.ChildNodes)
                {
                    if (!(cn is XmlElement ce)) continue;
                    var col = grid.RootTable.Columns[ce.GetAttribute("ID")];
                    if (col == null) continue;
                    if (ce["DropDown"] != null) col.DropDown = grid.DropDowns[ce["DropDown"].InnerText];
                    // older layouts name it by its position among the grid's drop-downs (<DropDownIndex>n</DropDownIndex>)
                    else if (ce["DropDownIndex"] != null && int.TryParse(ce["DropDownIndex"].InnerText, out int i) && i >= 0 && i < grid.DropDowns.Count) col.DropDown = grid.DropDowns[i];
                }
            // format conditions and row styles name their styles by key
            var t = grid.RootTable;
            foreach (GridEXFormatCondition fc in t.FormatConditions)
                if (fc.FormatStyle != null && !string.IsNullOrEmpty(fc.FormatStyle.Key) && grid.FormatStyles[fc.FormatStyle.Key] != null)
                    fc.FormatStyle = grid.FormatStyles[fc.FormatStyle.Key];
        }

        /// <summary>The grid's drop-downs (<DropDowns><DropDown0 ID="key"><RootTable>columns</RootTable>...), by key.</summary>
        static void LoadDropDowns(GridEX grid, XmlElement e)
        {
            foreach (XmlNode n in e.ChildNodes)
            {
                if (!(n is XmlElement de)) continue;
                string key = de.GetAttribute("ID");
                var dd = (key.Length > 0 ? grid.DropDowns[key] : null) ?? grid.DropDowns.Add(key);
                foreach (XmlNode pn in de.ChildNodes)
                {
                    if (!(pn is XmlElement pe)) continue;
                    if (pe.Name == "RootTable")
                    {
                        var t = new GridEXTable();
                        LoadTable(t, pe);
                        dd.Columns.Clear();
                        var cols = new ArrayList();
                        foreach (GridEXColumn c in t.Columns) cols.Add(c);
                        foreach (GridEXColumn c in cols) { t.Columns.Remove(c); dd.Columns.Add(c); }
                    }
                    else SetProperty(dd, pe);
                }
            }
        }

        static void LoadTable(GridEXTable t, XmlElement e)
        {
            var cols = new ArrayList();
            foreach (XmlNode n in e.ChildNodes)
            {
                if (!(n is XmlElement c)) continue;
                switch (c.Name)
                {
                    case "Columns":
                        t.Columns.Clear();
                        var list = new System.Collections.Generic.List<Tuple<int, GridEXColumn>>();
                        foreach (XmlNode cn in c.ChildNodes)
                        {
                            if (!(cn is XmlElement ce)) continue;
                            var col = new GridEXColumn(ce.GetAttribute("ID"));
                            int pos = int.MaxValue;
                            foreach (XmlNode pn in ce.ChildNodes)
                            {
                                if (!(pn is XmlElement pe)) continue;
                                if (pe.Name == "Position") { int.TryParse(pe.InnerText, out pos); continue; }
                                if (pe.Name == "ValueList") { LoadValueList(col, pe); continue; }
                                SetProperty(col, pe);
                            }
                            if (col.DataMember == null) col.DataMember = col.Key;
                            cols.Add(col);
                            list.Add(Tuple.Create(pos, col));
                        }
                        foreach (GridEXColumn col in cols) t.Columns.Add(col);
                        list.Sort((a, b) => a.Item1.CompareTo(b.Item1));
                        for (int i = 0; i < list.Count; i++) t.Columns.MoveTo(list[i].Item2, i);
                        break;
                    case "SortKeys":
                        t.SortKeys.Clear();
                        foreach (XmlNode sn in c.ChildNodes)
                        {
                            if (!(sn is XmlElement se)) continue;
                            var col = ColumnByIndex(t, cols, se["ColIndex"]);
                            if (col == null) continue;
                            var k = new GridEXSortKey(col);
                            if (se["SortOrder"] != null) k.SortOrder = ParseEnum<SortOrder>(se["SortOrder"].InnerText, SortOrder.Ascending);
                            t.SortKeys.Add(k);
                        }
                        break;
                    case "Groups":
                        t.Groups.Clear();
                        foreach (XmlNode gn in c.ChildNodes)
                        {
                            if (!(gn is XmlElement ge)) continue;
                            var col = ColumnByIndex(t, cols, ge["ColIndex"]);
                            if (col == null) continue;
                            var g = new GridEXGroup(col);
                            if (ge["SortOrder"] != null) g.SortOrder = ParseEnum<SortOrder>(ge["SortOrder"].InnerText, SortOrder.Ascending);
                            if (ge["GroupPrefix"] != null) g.GroupPrefix = ge["GroupPrefix"].InnerText;
                            if (ge["HeaderCaption"] != null) g.HeaderCaption = ge["HeaderCaption"].InnerText;
                            t.Groups.Add(g);
                        }
                        break;
                    case "FormatConditions":
                        t.FormatConditions.Clear();
                        foreach (XmlNode fn in c.ChildNodes)
                        {
                            if (!(fn is XmlElement fe)) continue;
                            var fc = new GridEXFormatCondition { Key = fe.GetAttribute("ID") };
                            foreach (XmlNode pn in fe.ChildNodes)
                            {
                                if (!(pn is XmlElement pe)) continue;
                                if (pe.Name == "ColIndex") fc.Column = ColumnByIndex(t, cols, pe);
                                else if (pe.Name == "TargetColIndex") fc.TargetColumn = ColumnByIndex(t, cols, pe);
                                else if (pe.Name == "FormatStyle") { var st = new GridEXFormatStyle(); st.Key = pe.GetAttribute("ID"); LoadObject(st, pe); fc.FormatStyle = st; }
                                else if (pe.Name == "Value1" || pe.Name == "Value2") { if (pe.Name == "Value1") fc.Value1 = pe.InnerText; else fc.Value2 = pe.InnerText; }
                                else SetProperty(fc, pe);
                            }
                            t.FormatConditions.Add(fc);
                        }
                        break;
                    case "ColumnSets":
                        foreach (XmlNode sn in c.ChildNodes)
                        {
                            if (!(sn is XmlElement se)) continue;
                            var set = new GridEXColumnSet { Key = se.GetAttribute("ID") };
                            LoadObject(set, se);
                            t.ColumnSets.Add(set);
                        }
                        break;
                    case "ChildTables":
                        foreach (XmlNode tn in c.ChildNodes)
                        {
                            if (!(tn is XmlElement te)) continue;
                            var ct = new GridEXTable { Key = te.GetAttribute("ID") };
                            LoadTable(ct, te);
                            t.ChildTables.Add(ct);
                        }
                        break;
                    case "GroupCondition": case "FilterCondition":
                        break;
                    default:
                        SetProperty(t, c);
                        break;
                }
            }
        }

        static GridEXColumn ColumnByIndex(GridEXTable t, ArrayList loaded, XmlElement idx)
        {
            if (idx == null) return null;
            int i;
            if (!int.TryParse(idx.InnerText, out i)) return t.Columns[idx.InnerText];
            if (i >= 0 && i < loaded.Count) return (GridEXColumn)loaded[i];
            return i >= 0 && i < t.Columns.Count ? t.Columns[i] : null;
        }

        static void LoadValueList(GridEXColumn col, XmlElement e)
        {
            foreach (XmlNode n in e.ChildNodes)
            {
                if (!(n is XmlElement ie)) continue;
                object v = ie["Value"] != null ? ReadTyped(ie["Value"]) : null;
                string text = ie["Text"] != null ? ie["Text"].InnerText : Convert.ToString(v, CultureInfo.InvariantCulture);
                col.ValueList.Add(v, text);
            }
        }
        static object ReadTyped(XmlElement e)
        {
            string type = e.GetAttribute("DataType");
            if (!string.IsNullOrEmpty(type))
            {
                var t = Type.GetType(type, false);
                if (t != null) { try { return Convert.ChangeType(e.InnerText, t, CultureInfo.InvariantCulture); } catch (FormatException) { } }
            }
            return e.InnerText;
        }

        static void LoadFormatStyles(GridEXFormatStyleCollection styles, XmlElement e)
        {
            foreach (XmlNode n in e.ChildNodes)
            {
                if (!(n is XmlElement se)) continue;
                var st = new GridEXFormatStyle();
                LoadObject(st, se);
                if (string.IsNullOrEmpty(st.Key)) st.Key = se.GetAttribute("ID");
                if (styles[st.Key] == null) styles.Add(st); else styles[st.Key].CopyFrom(st);
            }
        }

        static void LoadObject(object target, XmlElement e)
        {
            foreach (XmlNode n in e.ChildNodes) if (n is XmlElement pe) SetProperty(target, pe);
        }

        /// <summary>Sets the property named by the element; nested elements fill the property's object.</summary>
        static void SetProperty(object target, XmlElement e)
        {
            var p = target.GetType().GetProperty(e.Name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
            if (p == null || p.GetIndexParameters().Length > 0) return;
            bool hasChildren = false;
            foreach (XmlNode n in e.ChildNodes) if (n is XmlElement) { hasChildren = true; break; }
            if (hasChildren)
            {
                object sub = p.GetValue(target, null);
                if (sub == null && p.CanWrite && p.PropertyType.GetConstructor(Type.EmptyTypes) != null) { sub = Activator.CreateInstance(p.PropertyType); p.SetValue(target, sub, null); }
                if (sub != null && !(sub is string)) LoadObject(sub, e);
                return;
            }
            if (!p.CanWrite) return;
            object v = ConvertText(e.InnerText, p.PropertyType);
            if (v != null || !p.PropertyType.IsValueType) { try { p.SetValue(target, v, null); } catch (TargetInvocationException) { } catch (ArgumentException) { } }
        }

        static object ConvertText(string s, Type t)
        {
            try
            {
                if (t == typeof(string)) return s;
                if (t == typeof(object)) return s;
                if (t.IsEnum) { try { return Enum.Parse(t, s, true); } catch (ArgumentException) { return null; } }
                if (t == typeof(bool)) return s == "1" || string.Equals(s, "true", StringComparison.OrdinalIgnoreCase);
                if (t == typeof(System.Drawing.Color)) return ParseColor(s);
                if (t == typeof(System.Drawing.Font)) return TypeDescriptor.GetConverter(t).ConvertFromInvariantString(s);
                if (t == typeof(Type)) return Type.GetType(s, false);
                if (typeof(IConvertible).IsAssignableFrom(t)) return Convert.ChangeType(s, t, CultureInfo.InvariantCulture);
            }
            catch (FormatException) { }
            catch (InvalidCastException) { }
            catch (NotSupportedException) { }
            catch (ArgumentException) { }
            return null;
        }
        static object ParseColor(string s)
        {
            if (s.StartsWith("#")) return System.Drawing.ColorTranslator.FromHtml(s);
            var parts = s.Split(',');
            if (parts.Length >= 3)
            {
                int[] v = new int[parts.Length];
                for (int i = 0; i < parts.Length; i++) v[i] = int.Parse(parts[i].Trim(), CultureInfo.InvariantCulture);
                return parts.Length == 4 ? System.Drawing.Color.FromArgb(v[0], v[1], v[2], v[3]) : System.Drawing.Color.FromArgb(v[0], v[1], v[2]);
            }
            return System.Drawing.Color.FromName(s);
        }

        // ---------------- writing ----------------

        static readonly string[] ColumnProps = { "Caption", "DataMember", "EditType", "ColumnType", "Key", "Visible", "Width", "FormatString", "TextAlignment",
            "HeaderAlignment", "AggregateFunction", "TotalFormatString", "ButtonStyle", "Selectable", "ActAsSelector", "BoundMode", "MaxLength", "AllowSort", "AllowSize", "AllowDrag" };

        public static string Save(GridEX grid)
        {
            var sb = new StringBuilder();
            var settings = new XmlWriterSettings { OmitXmlDeclaration = true };
            using (var w = XmlWriter.Create(sb, settings))
            {
                w.WriteStartElement("GridEXLayoutData");
                var t = grid.RootTable;
                w.WriteStartElement("RootTable");
                w.WriteStartElement("Columns"); w.WriteAttributeString("Collection", "true");
                var cols = new ArrayList();
                int i = 0;
                foreach (GridEXColumn c in t.Columns)
                {
                    cols.Add(c);
                    w.WriteStartElement("Column" + i); w.WriteAttributeString("ID", c.Key);
                    foreach (var name in ColumnProps)
                    {
                        var p = typeof(GridEXColumn).GetProperty(name);
                        object v = p.GetValue(c, null);
                        if (v == null) continue;
                        w.WriteElementString(name, Convert.ToString(v, CultureInfo.InvariantCulture));
                    }
                    w.WriteElementString("Position", c.Position.ToString(CultureInfo.InvariantCulture));
                    if (c.HasValueList)
                    {
                        w.WriteStartElement("ValueList"); w.WriteAttributeString("Collection", "true");
                        int j = 0;
                        foreach (GridEXValueListItem it in c.ValueList)
                        {
                            w.WriteStartElement("ValueListItem" + j++);
                            w.WriteStartElement("Value");
                            if (it.Value != null) w.WriteAttributeString("DataType", it.Value.GetType().FullName);
                            w.WriteString(Convert.ToString(it.Value, CultureInfo.InvariantCulture)); w.WriteEndElement();
                            w.WriteElementString("Text", it.Text ?? "");
                            w.WriteEndElement();
                        }
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                    i++;
                }
                w.WriteEndElement();
                if (t.SortKeys.Count > 0)
                {
                    w.WriteStartElement("SortKeys"); w.WriteAttributeString("Collection", "true");
                    for (int k = 0; k < t.SortKeys.Count; k++)
                    {
                        w.WriteStartElement("SortKey" + k); w.WriteAttributeString("ID", "SortKey" + k);
                        w.WriteElementString("ColIndex", cols.IndexOf(t.SortKeys[k].Column).ToString(CultureInfo.InvariantCulture));
                        w.WriteElementString("SortOrder", t.SortKeys[k].SortOrder.ToString());
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
                if (t.Groups.Count > 0)
                {
                    w.WriteStartElement("Groups"); w.WriteAttributeString("Collection", "true");
                    for (int k = 0; k < t.Groups.Count; k++)
                    {
                        w.WriteStartElement("Group" + k); w.WriteAttributeString("ID", "Group" + k);
                        w.WriteElementString("ColIndex", cols.IndexOf(t.Groups[k].Column).ToString(CultureInfo.InvariantCulture));
                        w.WriteElementString("SortOrder", t.Groups[k].SortOrder.ToString());
                        w.WriteEndElement();
                    }
                    w.WriteEndElement();
                }
                w.WriteElementString("GroupTotals", t.GroupTotals.ToString());
                w.WriteEndElement();
                w.WriteElementString("GroupByBoxVisible", grid.GroupByBoxVisible ? "True" : "False");
                w.WriteElementString("TotalRow", grid.TotalRow.ToString());
                w.WriteElementString("FrozenColumns", grid.FrozenColumns.ToString(CultureInfo.InvariantCulture));
                w.WriteEndElement();
            }
            return sb.ToString();
        }

        static T ParseEnum<T>(string s, T def) where T : struct { T v; return Enum.TryParse(s, true, out v) ? v : def; }
    }
}

namespace Janus.Windows.Common.Layouts
{
    /// <summary>Stands in for a reference from a layout to an object kept in the form's resources (an image or image stream).</summary>
    public class JanusLayoutReference
    {
        public JanusLayoutReference() { }
        public JanusLayoutReference(string reference) { Reference = reference; }
        public JanusLayoutReference(string reference, object instance) { Reference = reference; Instance = instance; }
        public string Reference { get; set; }
        public object Instance { get; set; }
    }

    public class JanusLayoutReferenceCollection : CollectionBase
    {
        public JanusLayoutReference this[int index] { get { return (JanusLayoutReference)List[index]; } }
        public JanusLayoutReference Add(JanusLayoutReference r) { List.Add(r); return r; }
        public void AddRange(JanusLayoutReference[] rs) { foreach (var r in rs) Add(r); }
    }
}
