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
    /// The users' list and detail (UsersView, UsersDetailView): the system's users, a new user,
    /// its deletion through the list's own command, and the password typed in the detail's
    /// password box, which the user's model keeps encrypted.
    /// </summary>
    public class UsersViewModel : FilterableWorkspaceViewModel
    {
        public UsersViewModel()
            : base()
        {
            LoadDataList();
        }

        public UserUIModel SelectedUser
        {
            get { return SelectedItem as UserUIModel; }
            set { SelectedItem = value; }
        }

        /// <summary>
        /// The password typed for the selected user (the password box can't be bound).
        /// </summary>
        public string Password
        {
            set
            {
                if (SelectedUser != null)
                    SelectedUser.NewPassword = value;
            }
        }

        protected override void LoadDataList()
        {
            List<UserUIModel> users = ModelRepository.GetList<User>()
                .Select(user => new UserUIModel(user))
                .OrderBy(item => item.UserName)
                .ToList();

            DataList = new ListCollectionView(users);
        }

        protected override void InitialiseHeader()
        {
            base.InitialiseHeader();
            Header = LocalisationProvider.GetLocalisedText(TextResources.Users);
        }

        protected override void SetFilterMachine()
        {
            base.SetFilterMachine();
            Filter = FilterMachine.CompileFilterLambda(typeof(UserUIModel), GetFilterableProperties());
        }

        protected override List<string> GetFilterableProperties()
        {
            return new List<string> { "UserName", "GroupDisplay", "EnterpriseDisplay" };
        }

        protected override void AddNewEntityBase()
        {
            UserUIModel user = new UserUIModel();
            user.InitialiseNewData();

            ((IList<UserUIModel>)DataList.SourceCollection).Add(user);

            SelectedUser = user;
            ApplyFilter(Filter.FilterText);
            DataList.MoveCurrentToLast();
            NotifyDataChanged();
        }
    }
}
