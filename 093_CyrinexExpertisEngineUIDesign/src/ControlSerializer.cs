/*
 * Wraps the standard serializer of a control's base type. On the way out, it redirects
 * data-binding calls to a TryDataBinding method on the designed object. Deserialize finds the
 * created type from the first statement, an assignment of a new expression. It falls back to
 * TextBox when that shape or name doesn't resolve, and then uses the serializer registered for
 * that type's base type. Serialize rewrites each X.DataBindings.Add(args) statement into
 * this.TryDataBinding(controlVar, args).
 */
using System;
using System.CodeDom;
using System.ComponentModel.Design.Serialization;
using System.Windows.Forms;

namespace Cyrinex.Expertis.Engine.UI.Design
{
	public class ControlSerializer : System.ComponentModel.Design.Serialization.CodeDomSerializer 
	{

		public override object Deserialize(IDesignerSerializationManager manager, object codeObject)
		{
			Type baseType = null;

			try
			{
				//codeObject es de tipo CodeStatementCollection
				CodeStatement x = ((CodeStatementCollection)codeObject)[0];

				CodeObjectCreateExpression oce =
					(CodeObjectCreateExpression)((CodeAssignStatement)x).Right;
						
				// Type.GetType returns null for a name it cannot resolve, which the null check
				// below covers.
				baseType = System.Type.GetType(oce.CreateType.BaseType);
			}
			catch 
			{		
				baseType = typeof(TextBox);
			}

			if (baseType == null)
			{
				baseType = typeof(TextBox);
			}
			
			// The base type is used, so a resolved TextBox is handed to the serializer for
			// TextBoxBase.
			CodeDomSerializer s = (CodeDomSerializer)manager.GetSerializer(baseType.BaseType, typeof(CodeDomSerializer));
			return s.Deserialize(manager, codeObject);
		}

		public override object Serialize(IDesignerSerializationManager manager, object value)
		{
			// The standard serialization of the base type produces the statements; this class only
			// edits them afterwards.
			CodeDomSerializer serializer = (CodeDomSerializer)manager.GetSerializer(value.GetType().BaseType, typeof(CodeDomSerializer));

			object Retorno = serializer.Serialize(manager, value);

			if (Retorno != null)
			{
				//Retorno es de tipo CodeStatementCollection

				CodeStatementCollection col = (CodeStatementCollection)Retorno;
				foreach (CodeStatement expresionCode in col)
				{

					try 
					{
						// Statements that aren't method calls fail these casts and are skipped by
						// the empty catch.
						CodeExpressionStatement expTemp = (CodeExpressionStatement)expresionCode;		
						CodeMethodInvokeExpression codeTemp = (CodeMethodInvokeExpression)expTemp.Expression;

						//cambio la invocación del método de databinding a TryDataBinding
						if (codeTemp.Method.MethodName == "Add" & ((CodePropertyReferenceExpression)codeTemp.Method.TargetObject).PropertyName == "DataBindings")
						{
							codeTemp.Method = new CodeMethodReferenceExpression(new CodeThisReferenceExpression(), "TryDataBinding");

							//inserto el nombre del control como parametro del método TryDataBinding
							codeTemp.Parameters.Insert(0, new CodeVariableReferenceExpression(manager.GetName(value)));
						}

					}
					catch 
					{
					}		
				}

			}
			return Retorno;
		}
	}
}
