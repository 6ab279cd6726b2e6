/*
 * Lets the user pick one file through the Windows Forms open-file dialog and exposes the choice as
 * two dependency properties: Text holds only the file name and FullFileName holds the whole path.
 * Any change to Text, whether from the dialog or a binding, is copied into InternalTextBox by a
 * change callback. FullFileName has no such callback. The dialog filter is the localised Filter
 * text followed by FilterSuffix as given.
 */
using System.IO;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Forms;

namespace Manager.Views
{
	/// <summary>
	/// Interaction logic for FileSelector.xaml
	/// </summary>
	public partial class FileSelector : System.Windows.Controls.UserControl
	{
		#region Members

		private static readonly DependencyProperty TextProperty;
		private static readonly DependencyProperty FullFileNameProperty;

		#endregion

		#region Constructors

		public FileSelector()
		{
			InitializeComponent();
		}

		#endregion

		#region Form Events

		private void SelectButton_Click(object sender, RoutedEventArgs e)
		{
			// Only Filter goes through LocalisationProvider and FilterSuffix is appended
			// unchanged, so the joined string must still form valid description|pattern pairs or
			// the dialog rejects it.
			var openFileDialog = new OpenFileDialog
			                     	{
			                     		Filter = LocalisationProvider.GetLocalisedText(this.Filter) + this.FilterSuffix, 
			                     		Multiselect = false
			                     	};

			// On cancel neither property changes, so the earlier selection stays.
			if (openFileDialog.ShowDialog() == DialogResult.OK)
			{
				// Text gets only the name part, for example C:\data\report.xml gives report.xml,
				// while FullFileName keeps the full path.
				this.Text = Path.GetFileName(openFileDialog.FileName);
				this.FullFileName = openFileDialog.FileName;
			}
		}

		private void ClearButton_Click(object sender, RoutedEventArgs e)
		{
			// Both Text and FullFileName are cleared, so no previously chosen path remains.
			this.Text = null;
			this.FullFileName = null;
		}

		#endregion

		#region Dependency Properties

		public string Text
		{
			get { return (string)GetValue(TextProperty); }
			set { SetValue(TextProperty, value); }
		}

		public string FullFileName
		{
			get { return (string)GetValue(FullFileNameProperty); }
			set { SetValue(FullFileNameProperty, value); }
		}

		/// <summary>
		/// Filtros a aplicar.
		/// </summary>
		public string Filter { get; set; }

		/// <summary>
		/// Filtros finales a aplicar
		/// </summary>
		public string FilterSuffix { get; set; }

		#endregion
		#region DependencyProperties

		static FileSelector()
		{
			// No default value is given, so Text starts as null until it is set.
			TextProperty = DependencyProperty.Register(
			  "Text", typeof(string), typeof(FileSelector),
			  new FrameworkPropertyMetadata(new PropertyChangedCallback(OnTextChanged)));

			FullFileNameProperty = DependencyProperty.Register(
			  "FullFileName", typeof(string), typeof(FileSelector));
		}

		//Requerido para ver se setea el item.
		public static string GetText(DependencyObject obj)
		{
			return (string)obj.GetValue(TextProperty);
		}

		public static void SetText(DependencyObject obj, string value)
		{
			obj.SetValue(TextProperty, value);
		}

		//Requerido para ver se setea el item.
		public static string GetFullFileName(DependencyObject obj)
		{
			return (string)obj.GetValue(FullFileNameProperty);
		}

		public static void SetFullFileName(DependencyObject obj, string value)
		{
			obj.SetValue(FullFileNameProperty, value);
		}

		private static void OnTextChanged(DependencyObject sender, DependencyPropertyChangedEventArgs e)
		{
			var fileSelector = (FileSelector)sender;

			fileSelector.InternalTextBox.Text = fileSelector.Text;
		}

		#endregion
	}
}
