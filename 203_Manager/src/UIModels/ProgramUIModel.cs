/*
 * Wraps a Program record for editing in the UI, with the Program property giving direct access to
 * Data. Setters ignore values equal to the stored one; otherwise they write through and raise
 * NotifyDataChanged, and fields with a derived display also refresh it. Displays are computed on
 * each read: the assembly and class are trimmed to short names, the type code is translated
 * through EnumerateHelper, and the image path is loaded through Util.GetImage. InitialiseNewData
 * fills in an id only when none is set, and a program is valid once it has a caption.
 */
using Manager.Models;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using System;
using System.Windows.Media.Imaging;
using System.Windows;
using Cyrinex.Expertis.Engine;
using Program = Cyrinex.Expertis.Engine.SystemDataObjects.Program;
using EnumerateItem = Manager.UIModels.EnumUIModel;

namespace Manager.UIModels
{
    public class ProgramUIModel : UIModelBase<Program>
    {
        #region Propiedades

        #region Program
        public Program Program
        {
            get
            {
                return this.Data;
            }
        }
        #endregion

        #endregion

        #region Constructors

        public ProgramUIModel(Program data)
            : base(data)
        {
        }

        public ProgramUIModel()
            : base()
        {
        }
        #endregion

        #region Overrides
        public override string Name
        {
            // Name is the caption, and is null when there is no Program.
            get { return this.Program == null ? null : Program.Caption; }
        }

        public override void InitialiseNewData()
        {
            base.InitialiseNewData();

            // Only an empty id is replaced, so a program that already carries an id keeps it.
            if (Program != null && Program.IDPrograma == System.Guid.Empty)
                Program.IDPrograma = System.Guid.NewGuid();
        }

        #endregion

        #region Properties

        public Guid ProgramID
        {
            get
            {
                // These properties read Program without a null check, so they need Data to be set;
                // only Name handles a missing Program.
                return this.Program.IDPrograma;
            }
            set
            {
                if (Program.IDPrograma == value)
                    return;

                this.Program.IDPrograma = value;
                this.NotifyDataChanged(() => ProgramID);
            }
        }

        public string Assembly
        {
            get
            {
                return this.Program.Assembly;
            }
            set
            {
                if (Program.Assembly == value)
                    return;

                this.Program.Assembly = value;
                // Changing the assembly clears the class through its setter, which also raises
                // Class and ClassDisplay, so a class chosen for the previous assembly is not kept.
                this.Class = null;
                this.NotifyDataChanged(() => Assembly);
                this.OnPropertyChanged(() => AssemblyDisplay);
            }
        }

        public string Class
        {
            get
            {
                return this.Program.Class;
            }
            set
            {
                if (Program.Class == value)
                    return;

                this.Program.Class = value;
                this.NotifyDataChanged(() => Class);
                this.OnPropertyChanged(() => ClassDisplay);
            }
        }

        public string Image
        {
            get
            {
                return this.Program.Imagen;
            }
            set
            {
                if (Program.Imagen == value)
                    return;

                this.Program.Imagen = value;
                this.NotifyDataChanged(() => Image);
                this.OnPropertyChanged(() => ImageDisplay);
            }
        }

        public string Alias
        {
            get
            {
                return this.Program.Alias;
            }
            set
            {
                if (Program.Alias == value)
                    return;

                this.Program.Alias = value;
                this.NotifyDataChanged(() => Alias);
            }
        }

        public BitmapImage ImageDisplay
        {
            get
            {
                // The image is rebuilt from the stored path on every read, and Image refreshes
                // this binding when the path changes.
                return Util.GetImage(this.Image);
            }
        }

        public string Caption
        {
            get
            {
                return this.Program.Caption;
            }
            set
            {
                if (Program.Caption == value)
                    return;

                this.Program.Caption = value;
                this.NotifyDataChanged(() => Caption);
            }
        }

        public string FormCaption
        {
            get
            {
                return this.Program.FormCaption;
            }
            set
            {
                if (Program.FormCaption == value)
                    return;

                this.Program.FormCaption = value;
                this.NotifyDataChanged(() => FormCaption);
            }
        }

        public int Tipo
        {
            get
            {
                return this.Program.Tipo;
            }
            set
            {
                if (Program.Tipo == value)
                    return;

                this.Program.Tipo = value;
                this.NotifyDataChanged(() => Tipo);
                // TypeDisplay is the translated name of the type code, so it follows every change
                // to Tipo.
                this.OnPropertyChanged(() => TypeDisplay);
            }
        }

        public string TypeDisplay
        {
            get
            {
                EnumerateItem translation = EnumerateHelper.GetEnum<ProgramType>(Program.Tipo);
                return translation.TranslatedName;
            }
        }

        public string AssemblyDisplay
        {
            get
            {
                if (string.IsNullOrEmpty(this.Assembly))
                    return null;

                // Keeps the text before the first comma. Example: "Accounts.Core, Culture=neutral"
                // gives "Accounts.Core"; a value without a comma is returned whole.
                return this.Assembly.Split(new char[] { ',' })[0];
            }
        }

        public string ClassDisplay
        {
            get
            {
                if (string.IsNullOrEmpty(this.Class))
                    return null;

                string[] parts = this.Class.Split(new char[] { '.' });
                // Keeps the last dot-separated part. Example: "Accounts.Views.CustomerView" gives
                // "CustomerView"; a value ending in a dot gives an empty string.
                return parts[parts.Length - 1];
            }
        }

        public string Url
        {
            get
            {
                return this.Program.Url;
            }
            set
            {
                if (Program.Url == value)
                    return;

                this.Program.Url = value;
                this.NotifyDataChanged(() => Url);
            }
        }

        public string Domain
        {
            get
            {
                return this.Program.Domain;
            }
            set
            {
                if (Program.Domain == value)
                    return;

                this.Program.Domain = value;
                this.NotifyDataChanged(() => Domain);
            }
        }

        #endregion

        #region IValidatable Members

        public override bool IsValid
        {
            // Only the caption is required; assembly, class, URL and the other fields are not
            // checked.
            get { return !string.IsNullOrEmpty(this.Caption); }
        }

        #endregion
    }
}
