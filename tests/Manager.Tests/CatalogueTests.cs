/*
 * Exercises the console's catalogue UI models against the system database. Each test wraps a
 * repository object or creates one, changes it, and calls the inherited Save to write every
 * pending change. It then calls ReadBack, which empties the repository and queries again, so each
 * assertion sees what the database holds and not a cached object. Tests that edit seeded rows keep
 * the old value and write it back with a second Save. Tests that add rows delete them again. The
 * base fixture clears the repository before each test, so every test starts with nothing cached.
 */
using System;
using System.Linq;
using System.Xml.Serialization;
using System.IO;
using Cyrinex.Expertis.Engine.SystemDataObjects;
using Manager.Models;
using Manager.UIModels;
using NUnit.Framework;
using Action = Cyrinex.Expertis.Engine.SystemDataObjects.Action;

namespace Manager.Tests
{
    /// <summary>
    /// Programs, reports, actions, entities, enumerations, texts, messages, languages and the
    /// grids' layouts: what their view models (ProgramsViewModel, ReportsViewModel,
    /// ActionsViewModel, EntitiesViewModel, EnumsViewModel, TextsViewModel, MessagesViewModel,
    /// LanguagesViewModel, GeneralDesignViewModel with its DesignViewModel) do below their windows.
    /// </summary>
    [TestFixture]
    public class CatalogueTests : ConsoleFixture
    {
        /// <summary>
        /// The language given to the new enumeration and text translations these tests create.
        /// </summary>
        static readonly Guid LanguageId = new Guid("a0000000-0000-0000-0000-000000000001");

        [Test]
        public void AProgramsCaptionIsSaved()
        {
            // The seeded program with alias CIMNTO is also used by the menu designer tests, so its
            // caption is kept here and written back by the last Save.
            var program = new ProgramUIModel(ModelRepository.GetModel<Program>(p => p.Alias == "CIMNTO"));
            string caption = program.Caption;

            program.Caption = "Mantenimientos de la consola";
            Save();

            // ReadBack has emptied the repository, so a new UI model is built over the freshly
            // read Program; the first wrapper still holds the cached object.
            var saved = new ProgramUIModel(ReadBack<Program>(p => p.Alias == "CIMNTO"));
            Assert.AreEqual("Mantenimientos de la consola", saved.Caption);
            saved.Caption = caption;
            Save();
        }

        [Test]
        public void DeletingAProgramTakesItsMenuEntries()
        {
            // ProgramsViewModel.AddNewEntityBase, then the program put in a menu group as the menu
            // designer does; deleting the program takes its menu entries (the engine's rule).
            Program program = ModelRepository.GetNewModel<Program>();
            // The id is set on the data object after InitialiseNewData, and the same id keys the
            // menu entry and every lookup after the deletion.
            var newProgram = new ProgramUIModel(program);
            newProgram.InitialiseNewData();
            program.IDPrograma = Guid.NewGuid();
            newProgram.Alias = "CONSOLA";
            newProgram.Caption = "Consola";
            // An existing menu entry lends its menu item and main menu to the new entry, so the
            // test needs no menu of its own; First throws if no menu entry is seeded.
            MenuItemProgram entry = ModelRepository.GetList<MenuItemProgram>().First();
            MenuItemProgram newEntry = ModelRepository.GetNewModel<MenuItemProgram>();
            newEntry.MenuItemID = entry.MenuItemID;
            newEntry.MainMenuItemID = entry.MainMenuItemID;
            newEntry.ProgramID = program.IDPrograma;
            newEntry.Order = 99;
            // One Save writes both the new program and its menu entry.
            Save();
            Assert.IsNotNull(ReadBack<MenuItemProgram>(m => m.ProgramID == program.IDPrograma));

            // The program is looked up again by alias because the ReadBack just above emptied the
            // repository, so the object deleted is the one the repository now holds.
            ModelRepository.DeleteModel(ModelRepository.GetModel<Program>(p => p.Alias == "CONSOLA"));
            Save();
            Assert.IsNull(ReadBack<Program>(p => p.Alias == "CONSOLA"));
            // There is no ReadBack here: the previous ReadBack left the repository empty and
            // nothing was read since, so this query reads the database after the deletion.
            Assert.IsNull(ModelRepository.GetModel<MenuItemProgram>(m => m.ProgramID == program.IDPrograma));
        }

        [Test]
        public void AReportsNameIsSaved()
        {
            // The report's file name is kept so the seeded value can be saved back after the
            // check.
            var report = new ReportUIModel(ModelRepository.GetModel<Report>(r => r.Alias == "IVACTI"));
            string name = report.ReportName;

            report.ReportName = "IVACTI2.rpt";
            Save();

            var saved = new ReportUIModel(ReadBack<Report>(r => r.Alias == "IVACTI"));
            Assert.AreEqual("IVACTI2.rpt", saved.ReportName);
            saved.ReportName = name;
            Save();
        }

        [Test]
        public void AnActionIsGivenToAGroupAndTakenBack()
        {
            // Seeded action and group ids; the action's display text is checked first, so a
            // different seed fails the test before anything is written.
            Guid actionId = new Guid("20300000-0000-0000-0000-000000000002");
            Guid groupId = new Guid("90000000-0000-0000-0000-000000000001");
            var action = new ActionUIModel(ModelRepository.GetModel<Action>(a => a.IDAction == actionId));
            Assert.AreEqual("Recalcular", action.ActionDisplay);

            // ActionsViewModel.AddNewEntityDetail for a group.
            ActionGroup actionGroup = ModelRepository.GetNewModel<ActionGroup>();
            // Only the two keys are set; the read-back and the delete below look the row up by
            // them.
            actionGroup.IDAction = actionId;
            actionGroup.IDGrupo = groupId;
            Save();
            Assert.IsNotNull(ReadBack<ActionGroup>(ag => ag.IDAction == actionId && ag.IDGrupo == groupId));

            // ActionsViewModel.DeleteCurrentDetailSelectedItem.
            ModelRepository.DeleteModel(ModelRepository.GetModel<ActionGroup>(ag => ag.IDAction == actionId));
            // The row was found by action id alone, so the last assertion expects no group row at
            // all for this action after the delete.
            Save();
            Assert.IsNull(ReadBack<ActionGroup>(ag => ag.IDAction == actionId));
        }

        [Test]
        public void AnEntitysAdvancedSearchIsSaved()
        {
            // EntitiesViewModel: what the advanced search designer accepts becomes the entity's
            // statement.
            Entity data = ModelRepository.GetModel<Entity>(e => e.Entidad == "TipoArticulo");
            var entity = new EntityUIModel(data);
            // The seeded statement is kept so that it can be written back once the new one is
            // checked.
            string statement = entity.AdvancedSearchSql;

            entity.AdvancedSearchSql = "SELECT tbMaestroTipoArticulo.* FROM tbMaestroTipoArticulo";
            Save();

            var saved = new EntityUIModel(ReadBack<Entity>(e => e.Entidad == "TipoArticulo"));
            Assert.AreEqual("SELECT tbMaestroTipoArticulo.* FROM tbMaestroTipoArticulo", saved.AdvancedSearchSql);
            saved.AdvancedSearchSql = statement;
            Save();
        }

        [Test]
        public void AnEnumerationMembersTranslationIsAddedAndClearingItDeletesIt()
        {
            // EnumsViewModel lists a row for each language; typing in an empty one adds it.
            Enumerate member = ModelRepository.GetList<Enumerate>()
                .Where(e => !ModelRepository.GetList<EnumerateTraslation>(t => t.NombEnum == e.NombEnum && t.NombMiembro == e.NombMiembro).Any())
                .First();
            // The member was picked from those with no translation in any language, so this
            // constructor builds an empty row, setting Translation adds the row, and the
            // read-back's match by enum and member alone can only find that row.
            var translation = new EnumTranslationUIModel(LanguageId, member.NombEnum, member.NombMiembro);
            translation.Translation = "Traducción de la consola";
            Save();

            EnumerateTraslation saved = ReadBack<EnumerateTraslation>(t => t.NombEnum == member.NombEnum && t.NombMiembro == member.NombMiembro);
            Assert.AreEqual("Traducción de la consola", saved.Traduccion);

            // Wrapping the saved row and setting an empty text deletes it at the next Save; the
            // read-back then finds nothing.
            new EnumTranslationUIModel(saved).Translation = string.Empty;
            Save();
            Assert.IsNull(ReadBack<EnumerateTraslation>(t => t.NombEnum == member.NombEnum && t.NombMiembro == member.NombMiembro));
        }

        [Test]
        public void ANewEnumerationTranslationTypedSeveralTimesIsSavedOnceWithTheLastText()
        {
            // EnumsViewModel's empty row for a language: the text typed, changed, cleared and
            // typed again before the save.
            Enumerate member = ModelRepository.GetList<Enumerate>()
                .Where(e => !ModelRepository.GetList<EnumerateTraslation>(t => t.NombEnum == e.NombEnum && t.NombMiembro == e.NombMiembro).Any())
                .First();
            // Each assignment, including the one that clears the text, comes before a single Save;
            // the assertion checks that only one row results, holding the last text.
            var translation = new EnumTranslationUIModel(LanguageId, member.NombEnum, member.NombMiembro);
            translation.Translation = "Primera";
            translation.Translation = "Segunda";
            translation.Translation = string.Empty;
            translation.Translation = "Tercera";
            Save();

            // The repository is cleared directly rather than through ReadBack because the test
            // needs the whole list of the member's translations, not the first match.
            ModelRepository.Clear();
            var saved = ModelRepository.GetList<EnumerateTraslation>(t => t.NombEnum == member.NombEnum && t.NombMiembro == member.NombMiembro).ToList();
            Assert.AreEqual(new[] { "Tercera" }, saved.Select(t => t.Traduccion).ToArray());
            // Single also fails if more than one row was saved, before the test removes the row it
            // added.
            ModelRepository.DeleteModel(saved.Single());
            Save();
        }

        [Test]
        public void AnEnumerationMemberIsAddedRenamedAndDeleted()
        {
            // EnumsViewModel.AddNewEntityBase, then its Name, Member and Value fields.
            var member = new EnumUIModel();
            // InitialiseNewData prepares the new row; IsValid is checked only after the name,
            // member and value are set.
            member.InitialiseNewData();
            member.EnumName = "enumConsola";
            member.EnumMember = "Primero";
            member.Value = 1;
            Assert.IsTrue(member.IsValid);
            Save();

            // A member without translations may still be renamed.
            var saved = new EnumUIModel(ReadBack<Enumerate>(e => e.NombEnum == "enumConsola"));
            // The saved row's member and value are changed in place.
            saved.EnumMember = "Segundo";
            saved.Value = 2;
            Save();

            Enumerate renamed = ReadBack<Enumerate>(e => e.NombEnum == "enumConsola");
            Assert.AreEqual("Segundo", renamed.NombMiembro);
            Assert.AreEqual(2, renamed.Valor);
            // A count of one shows the rename changed the existing row instead of adding a second
            // member to the enumeration.
            Assert.AreEqual(1, ModelRepository.GetList<Enumerate>(e => e.NombEnum == "enumConsola").Count());

            // MasterDetailViewModel.DeleteCurrentSelectedItem.
            ModelRepository.DeleteModel(renamed);
            Save();
            Assert.IsNull(ReadBack<Enumerate>(e => e.NombEnum == "enumConsola"));
        }

        [Test]
        public void ATextsDesignTextIsSavedAndAnEmptiedTranslationIsDeleted()
        {
            Guid textId = new Guid("20300000-0000-0000-0000-000000000001");
            var text = new TextUIModel(ModelRepository.GetModel<Text>(t => t.IDText == textId));
            // The design text and an emptied translation are changed together and written by the
            // same Save.
            text.DesignText = "Consola";
            // A translation emptied in the texts' list (the engine's rule for translations).
            TextTraslation translation = ModelRepository.GetModel<TextTraslation>(t => t.IDText == textId);
            translation.Traduccion = string.Empty;
            Save();

            Assert.AreEqual("Consola", ReadBack<Text>(t => t.IDText == textId).TextValue);
            // The repository is still empty after the ReadBack above, so this lookup reads the
            // database and finds the emptied translation deleted by the save.
            Assert.IsNull(ModelRepository.GetModel<TextTraslation>(t => t.IDText == textId));

            // Put back as it was seeded: a new translation is added as TextsViewModel adds one.
            ModelRepository.GetModel<Text>(t => t.IDText == textId).TextValue = "Consola de administración";
            TextTraslation restored = ModelRepository.GetNewModel<TextTraslation>();
            restored.IDText = textId;
            restored.IDIdioma = LanguageId;
            restored.Traduccion = "Consola de administración";
            Save();
            Assert.AreEqual("Consola de administración", ReadBack<TextTraslation>(t => t.IDText == textId).Traduccion);
        }

        [Test]
        public void AMessagesTranslationIsSaved()
        {
            // The seeded message's translation is kept and written back after the check.
            var message = new MessageTranslationUIModel(ModelRepository.GetModel<Messages>(m => m.IDMessage == 20301));
            string text = message.Translation;

            // The {0} placeholder is saved and compared as literal text.
            message.Translation = "No se puede borrar {0}.";
            Save();

            var saved = new MessageTranslationUIModel(ReadBack<Messages>(m => m.IDMessage == 20301));
            Assert.AreEqual("No se puede borrar {0}.", saved.Translation);
            saved.Translation = text;
            Save();
        }

        [Test]
        public void ALanguageIsAddedAndDeleted()
        {
            // LanguagesViewModel.AddNewEntityBase.
            var language = new LanguageUIModel();
            // The new language gets its initial data before its name is typed.
            language.InitialiseNewData();
            language.LanguageName = "Català";
            Save();

            // The new language's id is never read, so the row is found by its description.
            Language saved = ReadBack<Language>(l => l.DescIdioma == "Català");
            Assert.IsNotNull(saved);
            ModelRepository.DeleteModel(saved);
            Save();
            Assert.IsNull(ReadBack<Language>(l => l.DescIdioma == "Català"));
        }

        [Test]
        public void AGridsLayoutIsReadEditedAndSavedAsTheGridsWriteIt()
        {
            // GeneralDesignViewModel's detail (DesignViewModel) reads the layout's XML into a
            // GridLayout, edits it and writes it back through the layout's UI model.
            Guid layoutId = new Guid("20300000-0000-0000-0000-000000000003");
            var design = new GeneralDesignUIModel(ModelRepository.GetModel<ManagerLayout>(l => l.IDLayout == layoutId));
            // The stored XML is kept as the exact string, so the seeded layout can be written back
            // unchanged.
            string original = design.Layout;
            var serializer = new XmlSerializer(typeof(GridLayout));
            GridLayout layout = (GridLayout)serializer.Deserialize(new StringReader(original));
            // Each column is initialised after deserialising and before its properties are
            // checked, as the grid's reading does.
            layout.Columns.ForEach(column => column.Initialise());
            // Checks against the seeded layout: grouping collapsed and a single column DescTipo
            // 120 wide; Single fails if the seed holds more columns.
            Assert.AreEqual("Collapsed", layout.GroupMode);
            Assert.AreEqual("DescTipo", layout.Columns.Single().Key);
            Assert.AreEqual(120, layout.Columns.Single().Width);

            layout.FrozenColumns = "1";
            var writer = new StringWriter();
            serializer.Serialize(writer, layout);
            // The layout is given as the newly serialised XML, then SetLayoutChanged is called;
            // restoring the layout below uses the same pair before its Save.
            design.Layout = writer.ToString();
            design.SetLayoutChanged();
            Save();

            var saved = new GeneralDesignUIModel(ReadBack<ManagerLayout>(l => l.IDLayout == layoutId));
            // The saved XML is deserialised with the same serializer, so the frozen column count
            // and the key are compared as the grid reads them.
            GridLayout savedLayout = (GridLayout)serializer.Deserialize(new StringReader(saved.Layout));
            Assert.AreEqual("1", savedLayout.FrozenColumns);
            Assert.AreEqual("DescTipo", savedLayout.Columns.Single().Key);
            // The original string is written back, not a reserialised one, so the stored text
            // returns to exactly what was seeded.
            saved.Layout = original;
            saved.SetLayoutChanged();
            Save();
        }
    }
}
