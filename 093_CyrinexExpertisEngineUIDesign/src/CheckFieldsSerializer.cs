/*
 * Generates designer code that rebuilds a check-field collection as new CheckFields(new
 * CheckField[] { ... }). Each element is constructed from ColumnName, Caption, ColumnType and
 * LinkField. Deserialize hands the work to the manager's serializer for CheckFields. A null or
 * empty collection serializes to null.
 */
using System.CodeDom;
using System.ComponentModel.Design.Serialization;

namespace Cyrinex.Expertis.Engine.UI.Design
{
	public class CheckFieldsSerializer : System.ComponentModel.Design.Serialization.CodeDomSerializer
	{
		private const string CHECKFIELDS_VAR_REF_EXPERSION = "Me.CheckFields";

		public override object Deserialize(IDesignerSerializationManager manager, object codeObject)
		{
			CodeDomSerializer serializer = (CodeDomSerializer)manager.GetSerializer(typeof(CheckFields), typeof(CodeDomSerializer));
			return serializer.Deserialize(manager, codeObject);
		}

		public override object Serialize(IDesignerSerializationManager manager, object value)
		{
			CodeObjectCreateExpression expresion = null;
			CheckFields checkFields = value as CheckFields;
			if (checkFields != null && checkFields.Count > 0)
			{
				CodeExpression[] checkFieldsArray = new CodeExpression[checkFields.Count];
				for (int i = 0; i < checkFields.Count; i++)
				{
					CheckField checkField = checkFields[i];
					// ColumnName, Caption and LinkField are emitted as literals. ColumnType is
					// emitted as a member access on CheckFieldType, using the name that ToString
					// gives the value, so the generated code holds the enum's symbolic name rather
					// than its number.
					CodeObjectCreateExpression elementExpression = new CodeObjectCreateExpression(
						new CodeTypeReference(typeof(CheckField)),
						new CodePrimitiveExpression(checkField.ColumnName),
                        new CodePrimitiveExpression(checkField.Caption),
						new CodePropertyReferenceExpression(
							new CodeTypeReferenceExpression(typeof(CheckFieldType)),
							checkField.ColumnType.ToString()),
						new CodePrimitiveExpression(checkField.LinkField));

					// The element's position in the array matches its index in the collection, so
					// the order is preserved.
					checkFieldsArray.SetValue(elementExpression, i);
				}

				CodeArrayCreateExpression arrayExpresion = new CodeArrayCreateExpression(
					new CodeTypeReference(typeof(CheckField)),
					checkFieldsArray);

				expresion = new CodeObjectCreateExpression(
					new CodeTypeReference(typeof(CheckFields)),
					arrayExpresion);
			}
			// Stays null unless at least one check field was present.
			return expresion;
		}
	}
}
