/*
 * Generates designer code that rebuilds a selected-fields collection as new ASSelectedFields(new
 * ASSelectedField[] { ... }), with each element built from its SelectedField value and its
 * control. Deserialize hands the work to whichever serializer the manager returns for
 * ASSelectedFields. A null or empty collection serializes to null.
 */
using System.CodeDom;
using System.ComponentModel.Design.Serialization;

namespace Cyrinex.Expertis.Engine.UI.Design
{
	public class ASSelectedFieldsSerializer : System.ComponentModel.Design.Serialization.CodeDomSerializer
	{
		public override object Deserialize(IDesignerSerializationManager manager, object codeObject)
		{
			CodeDomSerializer serializer = (CodeDomSerializer)manager.GetSerializer(typeof(ASSelectedFields), typeof(CodeDomSerializer));
			return serializer.Deserialize(manager, codeObject);
		}
		public override object Serialize(IDesignerSerializationManager manager, object value)
		{
			CodeObjectCreateExpression expresion = null;
			ASSelectedFields selectedFields = value as ASSelectedFields;
			if (selectedFields != null && selectedFields.Count > 0)
			{
				CodeExpression[] selectedFieldsArray = new CodeExpression[selectedFields.Count];
				for (int i = 0; i < selectedFields.Count; i++)
				{
					ASSelectedField asSelectedField = selectedFields[i];
					// The control is emitted as a variable reference by its Name, so the generated
					// code points at the form's existing control rather than a copy; Control must
					// be non-null or reading Name throws.
					CodeObjectCreateExpression elementExpression = new CodeObjectCreateExpression(
						new CodeTypeReference(typeof(ASSelectedField)),
						new CodePrimitiveExpression(asSelectedField.SelectedField),
						new CodeVariableReferenceExpression(asSelectedField.Control.Name));

					selectedFieldsArray.SetValue(elementExpression, i);
				}
				
				CodeArrayCreateExpression arrayExpresion = new CodeArrayCreateExpression(
					new CodeTypeReference(typeof(ASSelectedField)),
					selectedFieldsArray);

				expresion = new CodeObjectCreateExpression(
					new CodeTypeReference(typeof(ASSelectedFields)),
					arrayExpresion);
			}
			// Stays null unless the collection had at least one element.
			return expresion;
		}
	}
}
