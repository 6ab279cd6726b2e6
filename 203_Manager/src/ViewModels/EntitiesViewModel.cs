using System.Collections.Generic;
using System.Linq;
using System.Windows.Data;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.Properties;
using Manager.UIModels;

namespace Manager.ViewModels
{
    /// <summary>
    /// The entities' list and detail (EntitiesView, EntitiesDetailView): the system's entities,
    /// their settings, and the advanced search of the selected one, designed in the advanced search
    /// designer; what the designer accepts becomes the entity's advanced search statement.
    /// </summary>
    public class EntitiesViewModel : FilterableWorkspaceViewModel
    {
        public EntitiesViewModel()
            : base()
        {
            DesignAdvancedSearchCommand = new BasicCommand(o => DesignAdvancedSearch(), o => SelectedEntity != null);
            LoadDataList();
        }

        public EntityUIModel SelectedEntity
        {
            get { return SelectedItem as EntityUIModel; }
            set { SelectedItem = value; }
        }

        public BasicCommand DesignAdvancedSearchCommand { get; private set; }

        protected override void LoadDataList()
        {
            List<EntityUIModel> entities = ModelRepository.GetList<Entity>()
                .Select(entity => new EntityUIModel(entity))
                .OrderBy(item => item.EntityDescription)
                .ToList();

            DataList = new ListCollectionView(entities);
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Entities);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            Filter = FilterMachine.CompileFilterLambda(typeof(EntityUIModel), GetFilterableProperties());
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string> { "EntityDescription", "Table", "Class" };
        }

        /// <summary>
        /// Opens the advanced search designer over this workspace for the selected entity; an
        /// accepted statement (the designer hands null on cancel) is kept in the entity.
        /// </summary>
        public void DesignAdvancedSearch()
        {
            EntityUIModel entity = SelectedEntity;
            if (entity == null)
                return;

            // The designer is a workspace itself: accepting or cancelling closes it.
            var designer = new AdvancedSearchDesignerViewModel(statement =>
            {
                if (statement != null)
                    entity.AdvancedSearchSql = statement;
            }, entity);
            designer.ParentWorkspace = this;
            designer.Header = LocalisationProvider.GetLocalisedText(TextResources.AdvancedSearch) + ": " + entity.EntityDescription;
            designer.ShowWorkspace();
        }
    }
}
