/*
 * Generates designer code that rebuilds an advanced-search column collection, nesting a
 * selected-columns collection inside each column when it has one. Serialize walks the columns,
 * first builds the optional inner new ASSelectedColumns(new ASSelectedColumn[] {...}) expression,
 * and then picks one of four AdvSearchColumn constructor shapes. All columns are wrapped in new
 * AdvSearchColumns(new AdvSearchColumn[] {...}). Deserialize hands the work to the manager's
 * serializer for AdvSearchColumns.
 */
using System.CodeDom;
using System.ComponentModel.Design.Serialization;

namespace Cyrinex.Expertis.Engine.UI.Design
{
	public class AdvSearchColumnsSerializer : System.ComponentModel.Design.Serialization.CodeDomSerializer
	{

		public override object Deserialize(IDesignerSerializationManager manager, object codeObject)
		{
			CodeDomSerializer serializer = (CodeDomSerializer)manager.GetSerializer(typeof(AdvSearchColumns), typeof(CodeDomSerializer));
			return serializer.Deserialize(manager, codeObject);
		}

		public override object Serialize(IDesignerSerializationManager manager, object value)
		{
			// This local is shared: inside the loop it holds the current column's selected-columns
			// expression, and after the loop it holds the whole result.
			CodeObjectCreateExpression expresion = null;
			CodeArrayCreateExpression arrayExpresion = null;
			CodeObjectCreateExpression elementExpression = null;

			AdvSearchColumns advSearchColumns = value as AdvSearchColumns;
			if (advSearchColumns != null && advSearchColumns.Count > 0)
			{
				CodeExpression[] advSearchColumnArray = new CodeExpression[advSearchColumns.Count];
				for (int i = 0; i < advSearchColumns.Count; i++)
				{
					AdvSearchColumn advSearchColumn = advSearchColumns[i];

					// ASSelectedColumns
					expresion = null;
					if (advSearchColumn.SelectedColumns != null && advSearchColumn.SelectedColumns.Count > 0)
					{
						CodeExpression[] selectedColumnArray = new CodeExpression[advSearchColumn.SelectedColumns.Count];
						for (int j = 0; j < advSearchColumn.SelectedColumns.Count; j++)
						{
							ASSelectedColumn asSelectedColumn = advSearchColumn.SelectedColumns[j];

							// Both SelectedColumn and GridColumn are written as literals, in that
							// order.
							elementExpression = new CodeObjectCreateExpression(
								new CodeTypeReference(typeof(ASSelectedColumn)),
								new CodePrimitiveExpression(asSelectedColumn.SelectedColumn),
								new CodePrimitiveExpression(asSelectedColumn.GridColumn));

							selectedColumnArray.SetValue(elementExpression, j);
						}

						arrayExpresion = new CodeArrayCreateExpression(
							new CodeTypeReference(typeof(ASSelectedColumn)),
							selectedColumnArray);

						expresion = new CodeObjectCreateExpression(
							new CodeTypeReference(typeof(ASSelectedColumns)),
							arrayExpresion);
					}


					// The constructor is chosen by two tests, selected columns present and
					// ViewName non-null. For example, a column with two selected columns and a
					// null ViewName becomes new AdvSearchColumn(Key, EntityName, SelectedField,
					// new ASSelectedColumns(...)) with the two inner elements. With ViewName set,
					// it is appended as the last argument.
					if (expresion == null)
					{
						// Sin selected fields
						if (advSearchColumn.ViewName != null)
						{
							elementExpression = new CodeObjectCreateExpression(
								new CodeTypeReference(typeof(AdvSearchColumn)),
								new CodePrimitiveExpression(advSearchColumn.Key),
								new CodePrimitiveExpression(advSearchColumn.EntityName),
								new CodePrimitiveExpression(advSearchColumn.SelectedField),
								new CodePrimitiveExpression(advSearchColumn.ViewName));
						}
						else
						{
							elementExpression = new CodeObjectCreateExpression(
								new CodeTypeReference(typeof(AdvSearchColumn)),
								new CodePrimitiveExpression(advSearchColumn.Key),
								new CodePrimitiveExpression(advSearchColumn.EntityName),
								new CodePrimitiveExpression(advSearchColumn.SelectedField));
						}
					}
					else
					{
						// Con selected fields
						if (advSearchColumn.ViewName != null)
						{
							elementExpression = new CodeObjectCreateExpression(
								new CodeTypeReference(typeof(AdvSearchColumn)),
								new CodePrimitiveExpression(advSearchColumn.Key),
								new CodePrimitiveExpression(advSearchColumn.EntityName),
								new CodePrimitiveExpression(advSearchColumn.SelectedField),
								expresion,
								new CodePrimitiveExpression(advSearchColumn.ViewName));
						}
						else
						{
							elementExpression = new CodeObjectCreateExpression(
								new CodeTypeReference(typeof(AdvSearchColumn)),
								new CodePrimitiveExpression(advSearchColumn.Key),
								new CodePrimitiveExpression(advSearchColumn.EntityName),
								new CodePrimitiveExpression(advSearchColumn.SelectedField),
								expresion);
						}
					}

					advSearchColumnArray.SetValue(elementExpression, i);
				}

				// This reuses arrayExpresion, replacing the last column's inner array now that
				// every element has been built.
				arrayExpresion = new CodeArrayCreateExpression(
					new CodeTypeReference(typeof(AdvSearchColumn)),
					advSearchColumnArray);

				// This overwrites the last per-column value of expresion with the outer collection
				// expression.
				expresion = new CodeObjectCreateExpression(
					new CodeTypeReference(typeof(AdvSearchColumns)),
					arrayExpresion);
			}

			// Null when the collection is null or has no columns.
			return expresion;
		}
	}
}
