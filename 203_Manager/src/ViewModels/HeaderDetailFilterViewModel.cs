/*
 * Holds the text typed into a search box and reports each real change through SearchTextChanged
 * and through property-change notifications for both the text and the IsFiltering flag derived
 * from it. The ClearSearch command sets the text to null through the same setter, so listeners see
 * clearing as an ordinary change.
 */
using System;
using System.Windows.Input;

namespace Manager.ViewModels
{
    public class HeaderDetailFilterViewModel : ViewModelBase
    {
        #region Public events

        public event EventHandler SearchTextChanged;

        #endregion Public events

        #region Constructor

        public HeaderDetailFilterViewModel()
        {
            ClearSearch = new BasicCommand(OnClearSearch);
        }

        #endregion // Constructor

		private string _searchText;

        public string SearchText
        {
            get
            {
                return _searchText;
            }
            set
            {
                // Assigning the current value again returns early, so neither the event nor any
                // notification fires on repeats.
                if (_searchText == value)
                {
                    return;
                }

                _searchText = value;

                OnSearchTextChanged(EventArgs.Empty);

                OnPropertyChanged(() => SearchText);
				OnPropertyChanged(() => IsFiltering);
            }
        }

		/// <summary>
		/// Null and the empty string both count as not filtering, which is why the SearchText
		/// setter has to raise this property too.
		/// </summary>
		public bool IsFiltering
		{
			get
			{
				return !String.IsNullOrEmpty(this.SearchText);	
			}			
		}

        #region Protected methods

        protected virtual void OnSearchTextChanged(EventArgs e)
        {
            if (SearchTextChanged != null)
                SearchTextChanged(this, e);
        }

        #endregion Protected methods

        #region ClearSearch command

        public ICommand ClearSearch { get; set; }

        private void OnClearSearch(object data)
        {
            this.SearchText = null;
        }


        #endregion
    }
}
