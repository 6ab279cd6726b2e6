/*
 * Generates designer code that rebuilds a list of non-editable controls as new
 * NoEditableControls(new Control[] { this.a, this.b, ... }). Each control is referenced through a
 * field of the designed object. Deserialize hands the work to the manager's serializer for
 * NoEditableControls. A null or empty list serializes to null.
 */
using System.CodeDom;
using System.ComponentModel.Design.Serialization;
using System.Windows.Forms;

namespace Cyrinex.Expertis.Engine.UI.Design
{
	public class NoEditableControlsSerializer : System.ComponentModel.Design.Serialization.CodeDomSerializer
	{
		public override object Deserialize(IDesignerSerializationManager manager, object codeObject)
		{
			CodeDomSerializer serializer = (CodeDomSerializer)manager.GetSerializer(typeof(NoEditableControls), typeof(CodeDomSerializer));
			return serializer.Deserialize(manager, codeObject);
		}

		public override object Serialize(IDesignerSerializationManager manager, object value)
		{
			CodeObjectCreateExpression expresion = null;
			NoEditableControls controles = value as NoEditableControls;
			if (controles != null && controles.Count > 0)
			{
				CodeExpression[] controlArray = new CodeExpression[controles.Count];
				for (int i = 0; i < controles.Count; i++)
				{
					Control control = controles[i];
					// Each control becomes this.<Name>, so its Name must match a field on the
					// designed object for the generated code to compile.
					CodeFieldReferenceExpression elementExpression = new CodeFieldReferenceExpression(
						new CodeThisReferenceExpression(), control.Name);

					controlArray.SetValue(elementExpression, i);
				}

				CodeArrayCreateExpression arrayExpresion = new CodeArrayCreateExpression(
					new CodeTypeReference(typeof(Control)),
					controlArray);

				expresion = new CodeObjectCreateExpression(
					new CodeTypeReference(typeof(NoEditableControls)),
					arrayExpresion);
			}
			// Stays null unless at least one control was listed.
			return expresion;
		}
	}
}
