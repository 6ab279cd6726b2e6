/*
 * Wraps a DesignMenuItemModel as a bindable tree node. Child nodes are built recursively from
 * Node.Children in the constructor, so creating the root builds the whole subtree. Each node keeps
 * its parent, which lets expansion travel upward. The display name combines the menu description,
 * the design description and, when a base item is set, that item's description looked up through
 * ModelRepository. The description setters write through to the model and also announce a Name
 * change.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;

using Manager.Models;
using System.Windows.Media.Imaging;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System.Windows;

namespace Manager.ViewModels
{
    public class TreeNodeViewModel : ViewModelBase
    {
        private bool _isExpanded;
        private Visibility _visibility;
        private Visibility _hideButonVisibility;
        private bool _isDesignable=false;

        /// <summary>
        /// Creates a root node, which has no parent.
        /// </summary>
        public TreeNodeViewModel(DesignMenuItemModel node) : this(node, null)
        {
        }

        public TreeNodeViewModel(DesignMenuItemModel node, TreeNodeViewModel parent)
        {
            this.Id = node.MenuItemID;
            this.IsSelectable = true;

			this.Node = node;
			this.Parent = parent;
			// Builds the child nodes before the root check below. Only the root has its hide
			// button forced to Hidden here; each child's button follows its IsDesignable value,
			// set when the child is created.
			LoadItemSource();
            if (parent == null)
            {
                HideButtonVisibility = Visibility.Hidden;
            }
        }

        protected internal void LoadItemSource()
        {
            // With no children, ItemSource keeps its current value, which is null on the first
            // load. Otherwise each call replaces every child with new node objects, so their
            // expansion state is lost.
            if (Node.Children == null) return;
            ItemSource = new ObservableCollection<TreeNodeViewModel>(Node.Children.Select(child =>
                                                              new TreeNodeViewModel(child, this) { IsDesignable = child.IsDesignable}).ToList());
        }

        /// <summary>
        /// Rebuilds the children from the model, so changes to Node.Children show up after
        /// selection.
        /// </summary>
        protected virtual void OnNodeSelected()
        {
            LoadItemSource();
        }

        public ObservableCollection<TreeNodeViewModel> ItemSource { get; protected set; }

        public TreeNodeViewModel Parent { get; private set; }

        public DesignMenuItemModel Node { get; private set; }

        public bool IsExpanded
        {
            get { return _isExpanded; }
            set
            {
                if (value != _isExpanded)
                {
                    _isExpanded = value;
                    OnPropertyChanged("IsExpanded");
                }

                //// Expand all the way up to the root.
                if (_isExpanded && this.Parent != null && !this.Parent._isExpanded)
                {
                    this.Parent.IsExpanded = true;
                }
            }
        }

        public Visibility Visibility
        {
            get { return _visibility; }
            set
            {
                if (value == _visibility)
                {
                    return;
                }
                _visibility = value;
                OnPropertyChanged("Visibility");
            }
        }
        public Visibility HideButtonVisibility
        {
            get { return _hideButonVisibility; }
            // Raises a change on every set, even when the value is the same.
            set
            {
                _hideButonVisibility = value;
                OnPropertyChanged("HideButtonVisibility");
            }
        }

        public bool IsHideable { get { return Node.IsHideable; } }

        public override string ToString()
        {
			return Name;
		}

		public Guid Id { get; set; }

		public bool IsSelectable { get; set; }

        /// <summary>
        /// A designable node hides its hide button; any other node shows it.
        /// </summary>
        public bool IsDesignable
        {
            get { return _isDesignable; }
            set
            {
                _isDesignable = value;
                if (value)
                {
                    HideButtonVisibility=Visibility.Hidden;
                }
                else
                {
                    HideButtonVisibility = Visibility.Visible;
                }
                OnPropertyChanged("IsDesignable");
            }
        }

        /// <summary>
        /// Generates the name for a given node.
        /// </summary>
        public string Name
        {
            // If DesignDescription equals MenuItemDesc, only one copy is shown. Otherwise the
            // result is "Sales(Custom)" for MenuItemDesc "Sales" and DesignDescription "Custom". A
            // base item appends " > " and that item's MenuItemDesc, and the repository is queried
            // on every read.
            get
            {
                string nameValue;
                if (!string.IsNullOrEmpty(Node.DesignDescription))
                {
                    if (Node.MenuItemDesc.Equals(Node.DesignDescription))
                        nameValue = Node.DesignDescription;
                    else
                        nameValue = Node.MenuItemDesc + "(" + Node.DesignDescription + ")";
                }
                else
                    nameValue = Node.MenuItemDesc;
                string baseName = Node.BaseMenuItemId!=null? " > "+ModelRepository.GetModel<MenuItem>(menuItem => menuItem.MenuItemID.Equals(Node.BaseMenuItemId)).MenuItemDesc:string.Empty;
                return nameValue + baseName;
            }
        }

        public BitmapImage Image
        {
            get
            {
                // Returns null when there is no node or no path. Otherwise it loads through
                // Util.GetImage on each read.
                if (Node==null || Node.ImagePath == null)
                    return null;
                return Util.GetImage(Node.ImagePath);
            }
        }

        public string MenuItemDesc
        {
            get { return Node.MenuItemDesc; }
            set
            {
                Node.MenuItemDesc = value; 
                OnPropertyChanged(() => MenuItemDesc);
                OnPropertyChanged(() => Name);
            }
        }
        public string DesignDescription
        {
            get { return Node.DesignDescription; }
            set {
                Node.DesignDescription = value; 
                OnPropertyChanged(() => DesignDescription);
                OnPropertyChanged(() => Name);
            }
        }
        public string ImagePath
        {
            get { return Node.ImagePath; }
            // Unlike the two setters above, this raises no property change.
            set { Node.ImagePath = value; }
        }
    }
}
