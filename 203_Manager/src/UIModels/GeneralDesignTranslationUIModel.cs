/*
 * Presents the translation of one manager layout for one language. Before a record exists, the row
 * is backed by language and layout IDs held in fields; afterwards it is backed by a
 * ManagerLayoutTraslation record. The Translation setter edits the record or, on the first
 * non-empty input, creates one from those IDs.
 */
using System;
using Cyrinex.Expertis.Engine.DataObjects;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;

namespace Manager.UIModels
{
	public class GeneralDesignTranslationUIModel : TranslationUIModel
	{
		private Guid _emptyTranslationLayoutId;

		public GeneralDesignTranslationUIModel(Guid lang, Guid layout)
			: base(null)
		{
			_emptyTranslationLanguageId = lang;
			_emptyTranslationLayoutId = layout;
		}

		public GeneralDesignTranslationUIModel(IDataObject data)
			: base(data)
		{
			Data = data;
		}

		public ManagerLayoutTraslation ManagerLayoutTraslation { get { return Data as ManagerLayoutTraslation; } }

		public Guid IDLayout 
		{ 
			get 
			{
				if (ManagerLayoutTraslation != null)
					return ManagerLayoutTraslation.IDLayout;
				else
					return _emptyTranslationLayoutId;
			}		
		}

		public override Guid LanguageId
		{
			get
			{
				if (ManagerLayoutTraslation != null)
					return ManagerLayoutTraslation.IDIdioma;
				else
					return _emptyTranslationLanguageId;
			}
		}

		public override string Translation
		{
			get
			{
				if (ManagerLayoutTraslation != null)
					return ManagerLayoutTraslation.Traduccion;
				else
					return string.Empty;
			}
			set
			{
				if (ManagerLayoutTraslation != null)
				{
					// An existing record takes any value, including empty or null, and it is not
					// removed from the repository.
					ManagerLayoutTraslation.Traduccion = value;
				}
				else if (!string.IsNullOrEmpty(value))
				{
					var mlt = ModelRepository.GetNewModel<ManagerLayoutTraslation>();
					mlt.IDIdioma = LanguageId;
					mlt.IDLayout = IDLayout;
					mlt.Traduccion = value;
					Data = mlt;                
				}

				// The notification is raised in every branch, even when nothing was written.
				NotifyDataChanged(() => Translation);
			}
		}
	}
}
