using Manager.ViewModels;
using Manager.Views;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Shapes;
using System.Reflection;
using System.IO;

namespace Manager.Views
{
    /// <summary>
    /// Interaction logic for ClassSelector.xaml
    /// </summary>
    public partial class ClassSelector : UserControl
    {
        // DP for text
        private static readonly DependencyProperty TextProperty;
        // DP for assembly name
        private static readonly DependencyProperty AssemblyNameProperty;
        // DP for full file name of assembly
        private static readonly DependencyProperty FullFileNameProperty;
        // DP for restriction to a type
        private static readonly DependencyProperty FilterTypeProperty;

        /// <summary>
        /// Only Text has a change callback, which copies the value into the inner text box. The
        /// other three properties are plain stores that are read when the select button is clicked.
        /// </summary>
        static ClassSelector()
        {
            // Create the DP's
            TextProperty =
              DependencyProperty.Register("Text", typeof(string), typeof(ClassSelector),
                new FrameworkPropertyMetadata(OnTextChanged));

            AssemblyNameProperty =
              DependencyProperty.Register("AssemblyName", typeof(string), typeof(ClassSelector));

            FullFileNameProperty =
              DependencyProperty.Register("FullFileName", typeof(string), typeof(ClassSelector));

            FilterTypeProperty =
              DependencyProperty.Register("FilterType", typeof(Type), typeof(ClassSelector));

        }

        public ClassSelector()
        {
            // OnTextChanged writes to InternalTextBox, which exists only after this call.
            InitializeComponent();
        }

        /// <summary>
        /// Select button clicked - allow the user to specify an assembly,
        /// and then pick a type to update the TextBox field
        /// </summary>
        private void SelectButton_Click(object sender, RoutedEventArgs e)
        {
            // A stored full path wins. AssemblyName may be a bare file name, which File.Exists
            // resolves against the current directory.
            string fileName = !String.IsNullOrEmpty(FullFileName) ? FullFileName : AssemblyName;
            try
            {
                // Does the file exist?  
                if (!File.Exists(fileName))
                {
                    // Assembly not found - find it
                    System.Windows.Forms.OpenFileDialog ofd = new System.Windows.Forms.OpenFileDialog();
                    // With no name, the title just asks for an assembly. Otherwise it reports
                    // which file could not be found.
                    ofd.Title = (String.IsNullOrEmpty(fileName) ?
                      LocalisationProvider.GetLocalisedText(Properties.TextResources.SelectAssembly) :
                      LocalisationProvider.GetLocalisedText(Properties.TextResources.AssemblyNotFound) + " '" + fileName + "'");
                    // The filter string is "description|pattern". With a known name, the pattern
                    // is that bare file name, so the dialog lists only that file.
                    ofd.Filter = (String.IsNullOrEmpty(fileName) ?
                      LocalisationProvider.GetLocalisedText(Properties.TextResources.Assemblies) + "|*.dll" :
                      fileName + "|" + System.IO.Path.GetFileName(fileName));
                    ofd.Multiselect = false;

                    System.Windows.Forms.DialogResult res = ofd.ShowDialog();

                    // FullFileName keeps the full path, so later clicks find the file even though
                    // AssemblyName holds only the file name.
                    if (res == System.Windows.Forms.DialogResult.OK)
                    {
                        // Set the assembly's file name - this is used to 
                        // search for it in future
                        AssemblyName = System.IO.Path.GetFileName(ofd.FileName);
                        fileName = ofd.FileName;
                        FullFileName = fileName;
                    }
                    else
                    {
                        // A result other than OK or Cancel falls through with the old name, so the
                        // load below is still attempted.
                        if (res == System.Windows.Forms.DialogResult.Cancel)
                        {
                            return;
                        }
                    }
                }
            }
            catch (Exception exc)
            {
                MessageBox.Show(exc.Message);
                return;
            }

            //exit if we've not been given a file name
            if (String.IsNullOrEmpty(fileName))
            {
                // Reached only when no name was given and the dialog returned neither OK nor
                // Cancel.
                return;
            }

            // Load failures, and failures while listing types, are reported here rather than
            // thrown to the caller.
            try
            {
                // Load the assembly by its file name
                Assembly a = Assembly.LoadFrom(fileName);

                // Chuck all its classes into a box
                List<Type> values = a.GetExportedTypes().Where(x => SelectButton_Click_FilterCheck(x)).ToList();

                // Only exported (public) types that pass the filter are offered.
                ClassListViewModel cldvm = new ClassListViewModel(typeof(ClassListView));
                cldvm.ItemsSource = values;
                cldvm.Title = Properties.TextResources.ClassesFromAssembly + " " + System.IO.Path.GetFileName(AssemblyName);

                

                // Show the class list
                if (cldvm.ShowDialog() == true && cldvm.SelectedItem != null)
                {
                    // Insert class name
                    this.Text = cldvm.SelectedItem.FullName;
                }

            }
            catch (Exception exc)
            {
                ExceptionViewer.Show(exc, LocalisationProvider.GetLocalisedText(Properties.TextResources.AssemblyLoadError));
            }

        }

        private bool SelectButton_Click_FilterCheck(Type x)
        {
            // When FilterType is null, every type is accepted.
            bool useType = true;

            if (FilterType != null)
            {
                if (FilterType.IsInterface)
                {
                    // A type passes only if it implements the interface, so the interface itself
                    // is never listed.
                    useType = x.GetInterfaces().Contains(FilterType);
                }
                else
                {
                    // A class filter accepts the class itself or any class derived from it.
                    useType = x == FilterType || x.IsSubclassOf(FilterType);
                }
            }
            return useType;
        }

        /// <summary>
        /// Clear button clicked - just empty the text box
        /// </summary>
        private void ClearButton_Click(object sender, RoutedEventArgs e)
        {
            // Clear text box
            this.Text = null;
        }

        #region Event Handlers
        /// <summary>
        /// The echo back through OnTextChanged stops, because setting a property to the value it
        /// already holds raises no further change.
        /// </summary>
        private void InternalTextBox_TextChanged(object sender, TextChangedEventArgs e)
        {
            this.Text = InternalTextBox.Text;
        }
        #endregion


        // Text property
        public string Text
        {
            get { return (string)GetValue(TextProperty); }
            set { SetValue(TextProperty, value); }
        }

        // AssemblyName property - target assembly.
        public string AssemblyName
        {
            get { return (string)GetValue(AssemblyNameProperty); }
            set { SetValue(AssemblyNameProperty, value); }
        }

        // FullFileName property - target file.  This takes precedence over
        // the assembly name.
        public string FullFileName
        {
            get { return (string)GetValue(FullFileNameProperty); }
            set { SetValue(FullFileNameProperty, value); }
        }

        // Filter Type property - target filter type.  If this is non-null, 
        // only types deriving from or implementing this type may be imported.
        public Type FilterType
        {
            get { return (Type)GetValue(FilterTypeProperty); }
            set { SetValue(FilterTypeProperty, value); }
        }

        // Static get/set methods for attached properties
        public static string GetText(DependencyObject obj)
        {
            return (string)obj.GetValue(TextProperty);
        }

        public static void SetText(DependencyObject obj, string value)
        {
            obj.SetValue(TextProperty, value);
        }

        /// <summary>
        /// This pair reads and writes AssemblyNameProperty. FilterType has no static accessors.
        /// </summary>
        public static string GetAssembly(DependencyObject obj)
        {
            return (string)obj.GetValue(AssemblyNameProperty);
        }

        public static void SetAssembly(DependencyObject obj, string value)
        {
            obj.SetValue(AssemblyNameProperty, value);
        }

        public static string GetFullFileName(DependencyObject obj)
        {
            return (string)obj.GetValue(FullFileNameProperty);
        }

        public static void SetFullFileName(DependencyObject obj, string value)
        {
            obj.SetValue(FullFileNameProperty, value);
        }

        // Event handler for changes in Text
        private static void OnTextChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e)
        {
            // Get selector
            ClassSelector sty = (ClassSelector)sender;
            // Ensure its inner text box is updated.
            sty.InternalTextBox.Text = sty.Text;
        }

    }
}
