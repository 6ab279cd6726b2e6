/*
 * Keeps layout strings keyed by an object name. GlobalLayoutsDescriptor is a CollectionBase of
 * GlobalLayout items; built from an array of SystemDataObjects.GlobalLayout, it converts each
 * element with the GlobalLayout constructor, which takes Grid as the name. Add merges by name, so
 * an entry added for a name already present only updates that entry's Layout. Lookups by name scan
 * the list in order with an exact, case-sensitive comparison and stop at the first match.
 */
using System;
using System.Collections;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Cyrinex.Expertis.Engine {
    [Serializable]
    public class GlobalLayoutsDescriptor : CollectionBase {
        #region Constructor 
        public GlobalLayoutsDescriptor() {
        }
        /// <summary>
        /// A null array leaves the collection empty; each element goes through Add, so repeated
        /// Grid names collapse into one entry holding the last Layout.
        /// </summary>
        public GlobalLayoutsDescriptor(SystemDataObjects.GlobalLayout[] layouts) {
            if (layouts != null) {
                foreach (SystemDataObjects.GlobalLayout pl in layouts)
                    this.Add(new GlobalLayout(pl));
            }
        }
        #endregion

        #region Propiedades

        public GlobalLayout this[int index] {
            get {
                return (GlobalLayout)List[index];
            }
            set {
                List[index] = value;
            }
        }
        /// <summary>
        /// Returns null when no entry has that name; with duplicates placed by Insert or the int
        /// setter, the first one in list order wins.
        /// </summary>
        public GlobalLayout this[string name] {
            get {
                foreach (GlobalLayout pl in this.List)
                    if (pl.ObjName == name)
                        return pl;
                return null;
            }
        }
        #endregion



        #region Methods
		/// <summary>
		/// Example: Add("A","x") on an empty collection appends and returns 0; a later Add("A","y")
		/// sets that entry's Layout to "y", returns 0 and the count stays 1.
		/// </summary>
		public int Add(GlobalLayout value) {
            if (this.Contains(value.ObjName))
                this[value.ObjName].Layout = value.Layout;
            else
                return (List.Add(value));
            return this.IndexOf(this[value.ObjName]);
		}

		public int IndexOf(GlobalLayout value) {
			return (List.IndexOf(value));
		}

		/// <summary>
		/// Unlike Add, Insert and the int indexer's setter do not check names, so they can put a
		/// second entry with the same ObjName in the list.
		/// </summary>
		public void Insert(int index, GlobalLayout value) {
			List.Insert(index, value);
		}

		public void Remove(GlobalLayout value) {
			List.Remove(value);
		}

        public bool Contains(GlobalLayout value) {
            return List.Contains(value);
        }

        public bool Contains(string name) {
            foreach (GlobalLayout pl in this.List)
                if (pl.ObjName == name)
                    return true;
            return false;
        }

        #endregion

    }


    [Serializable]
    public class GlobalLayout {
        #region Constructores
        public GlobalLayout(Cyrinex.Expertis.Engine.SystemDataObjects.GlobalLayout layout) {
            this.ObjName = layout.Grid;
            this.Layout = layout.Layout;
        }

        public GlobalLayout(string name, string layout) {
            this.ObjName = name;
            this.Layout = layout;

        }
        #endregion	
			
        #region Campos
        public string ObjName;
        public string Layout;
        #endregion
    }
}
