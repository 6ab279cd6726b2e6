using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using static Manager.AlertHelper;
using System.Windows.Input;
using System.Windows.Media;
using Manager.Models;
using Manager.Properties;
using Manager.util;
using Manager.Views;
using Cyrinex.Expertis.Engine;
using Cyrinex.Expertis.Engine.DAL;
using Cyrinex.Expertis.Engine.SystemDataObjects;

namespace Manager.Controls
{
    /// <summary>
    /// Implementa la lógica para arrastrar y eliminar cualquier objecto de la collección que abtiene ításte tabla
    /// </summary>
    public class DesignerCanvas : Canvas
    {
        /// <summary>
        /// Backing field for ElementBeingDragged. It is only assigned through that setter, which
        /// keeps mouse capture in step with it.
        /// </summary>
        public UIElement Element { get; private set; }
        /// <summary>
        /// Desfase del ratón al clickar
        /// </summary>
        public Point OriginalCursorLocation { get; private set; }
        /// <summary>
        /// Desfase de la posición original desde la que ha sido clickado el componente
        /// </summary>
        public double OriginalOffsetHorizontal { get; private set; }
        /// <summary>
        /// Desfase de la posición original desde la que ha sido clickado el componente en la componente vertical
        /// </summary>
        public double OriginalOffsetVertical { get; private set; }
        /// <summary>
        /// Obtiene si es posible al mover el componente modificar las variables bien LEFT o RIGHT.
        /// </summary>
        public bool ModifyOffsetLeft { get; private set; }
        /// <summary>
        /// Obtiene si es posible al mover el componente modificar las variables bien TOP or BOTTOM.
        /// </summary>
        public bool ModifyOffsetTop { get; private set; }

        /// <summary>
        /// Set false at the start of every left press and true only once a draggable canvas child
        /// has been resolved. Mouse up ends the drag by clearing ElementBeingDragged, not this
        /// flag.
        /// </summary>
        public bool IsDragInProgress { get; private set; }

        /// <summary>
        /// Defaults to true, so every child can be dragged unless it is explicitly set to false.
        /// </summary>
        public static readonly DependencyProperty IsDragableProperty = DependencyProperty.RegisterAttached(
            "IsDragable", typeof(bool), typeof(DesignerCanvas), new UIPropertyMetadata(true));

        /// <summary>
        /// The callback fires only when a different list is assigned. Adding to the existing list
        /// does not rebuild the canvas, which is why AddTable adds its panel by hand.
        /// </summary>
        public static readonly DependencyProperty ItemsProperty = DependencyProperty.RegisterAttached(
            "Items", typeof(IList), typeof(DesignerCanvas), new PropertyMetadata(null, OnItemsChanged));

        public static readonly DependencyProperty DesignerModelProperty = DependencyProperty.RegisterAttached(
            "DesignerModel", typeof(IDesignerModel), typeof(DesignerCanvas));

        public static readonly DependencyProperty AddedFieldSearchesProperty = DependencyProperty.RegisterAttached(
            "AddedFieldSearches", typeof(IList), typeof(DesignerCanvas));

        public static readonly DependencyProperty DeletedFieldSearchesProperty = DependencyProperty.RegisterAttached(
            "DeletedFieldSearches", typeof(IList), typeof(DesignerCanvas));
        
        private static void OnItemsChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            DesignerCanvas canvas = (DesignerCanvas)d;
            if (canvas != null)
            {
                canvas.UpdateDesignItems();
            }
        }
        public IDesignerModel DesignerModel
        {
            get
            {
                return (IDesignerModel)GetValue(DesignerModelProperty);
            }
            set
            {
                SetValue(DesignerModelProperty, value);
            }
        }

        public IList Items
        {
            get
            {
                return (IList)GetValue(ItemsProperty);
            }
            set
            {
                SetValue(ItemsProperty, value);
            }
        }

        public IList AddedFieldSearches
        {
            get
            {
                return (IList)GetValue(AddedFieldSearchesProperty);
            }
            set
            {
                SetValue(AddedFieldSearchesProperty, value);
            }
        }

        public IList DeletedFieldSearches
        {
            get
            {
                return (IList)GetValue(DeletedFieldSearchesProperty);
            }
            set
            {
                SetValue(DeletedFieldSearchesProperty, value);
            }
        }

        #region Metodos ZOrder al arrastrar el panel

        public void BringToFront(UIElement element)
        {
            this.UpdateZOrder(element, true);
        }

        public void SendToBack(UIElement element)
        {
            this.UpdateZOrder(element, false);
        }

        /// <summary>
        /// Example of bringing to front: children with Z 0, 1, 2, where the element has Z 0. The
        /// others drop to 0 and 1 and the element gets 2. Sending to back puts the element at 0 and
        /// raises by one every child that was below it.
        /// </summary>
        private void UpdateZOrder(UIElement element, bool bringToFront)
        {
            if (element == null)
            {
                throw new ArgumentNullException("element");
            }
            // Only direct children of this canvas can be reordered.
            if (!this.Children.Contains(element))
            {
                throw new ArgumentException("Not a child element of Canvas.", "element");
            }

            int z_start = -1;
            if (bringToFront)
            {
                // Collapsed children are not counted, so the top index is the number of visible
                // children minus one.
                z_start += this.Children.Cast<UIElement>().Count(elem => elem.Visibility != Visibility.Collapsed);
            }
            else
            {
                z_start = 0;
            }
            int z_increment = z_start == 0 ? 1 : -1;

            int elementZ = Panel.GetZIndex(element);
            foreach (UIElement elem in this.Children)
            {
                if (elem != element)
                {
                    int curZ = Panel.GetZIndex(elem);
                    if ((bringToFront && elementZ < curZ)
                        || (!bringToFront && curZ < elementZ))
                    {
                        Panel.SetZIndex(elem, curZ + z_increment);
                    }
                }
                else
                {
                    Panel.SetZIndex(element, z_start);
                }
            }
        }
        #endregion

        /// <summary>
        /// Obtiene o establece el elemento arrastrable. Si este elemento no es arrastrable, crea un vínculo nulo
        /// </summary>
        /// <value>The element being dragged.</value>
        public UIElement ElementBeingDragged
        {
            get { return Element; }
            // Capture is released from the previous element first. A null or non-draggable value
            // leaves no element captured, because GetIsDragable returns false for null.
            protected set
            {
                if (Element != null)
                {
                    Element.ReleaseMouseCapture();
                }
                if (DesignerCanvas.GetIsDragable(value))
                {
                    Element = value;
                    Element.CaptureMouse();
                }
                else
                {
                    Element = null;
                }
            }
        }

        /// <summary>
        /// Acción de actualizar los datos de la colección, y con esta acción se actualiza el panel vinculado a la misma
        /// </summary>
        private void UpdateDesignItems()
        {
            // Every panel is discarded and recreated from Items. Only TableDesigner entries get a
            // panel, and their order fixes their horizontal slot.
            int cnt = 0;
            this.Children.Clear();
            foreach (TableDesigner tb in Items.OfType<TableDesigner>())
            {
                Children.Add(CreateTable(tb, cnt++));
            }
        }
        /// <summary>
        /// Crea un elemento de tipo TableListBoxView
        /// </summary>
        /// <param name="item">TableDesigner del que se genera el elemento</param>
        /// <param name="cnt">Numero de iteración para calcular la localización del panel generado</param>
        /// <returns>Elemento gráfico TableListBoxView</returns>
        private TableListBoxView CreateTable(TableDesigner item, int cnt)
        {
            TableListBoxView tableView = new TableListBoxView
            {
                TableName = item.Name,
                FieldCollection = item.FieldCollection
            };

            tableView.SetValue(Canvas.TopProperty, 1.0);
            // Tables are laid out in a single row with 50 units between them. With a width of 200,
            // the third table (cnt 2) goes at 2 * 250 + 1 = 501.
            tableView.SetValue(Canvas.LeftProperty, cnt * (tableView.Width + 50) + 1.0);
            tableView.CanResize = true;
            tableView.CanMinimize = true;
            // The main entity's panel offers no close button.
            tableView.CanClose = !item.IsMainEntity;

            tableView.SelectedFieldCheck += ItemSelectedFieldCheck;
            tableView.SelectedFieldUnCheck += ItemSelectedFieldUnCheck;
            tableView.ForeignKeyDoubleClick += ItemForeignKeyDoubleClick;
            tableView.PanelMoved += ItemPanelMoved;
            tableView.PanelResized += ItemPanelResized;
            tableView.DeleteTableClick += ItemDeleteTableClick;

            return tableView;
        }
        /// <summary>
        /// Elimina un elemento de la colección y su link visual dentro del Canvas
        /// </summary>
        /// <param name="item">Elemento grafico a eliminar</param>
        private void DeleteTable(TableListBoxView item)
        {
            // The canvas only notifies the model and does not remove the panel itself. Without a
            // DesignerModel, nothing happens.
            if (DesignerModel != null)
                DesignerModel.UpdateValue(item.TableName, (int)DesignActionType.DELETE);
        }
        /// <summary>
        /// Añadir un nuevo elemento a la colección y su elemento grafico asociado
        /// </summary>
        /// <param name="primaryKeyTable">Clave primaria de la tabla que crea</param>
        /// <param name="fieldId">Clave primaria del campo</param>
        /// <param name="relationID">Clave primaria de la relación</param>
        private void AddTable(Guid primaryKeyTable, Guid fieldId, Guid relationID)
        {
            Table tb = ModelRepository.GetModel<Table>(t => t.IDTabla.Equals(primaryKeyTable));
            // CopyNumber is one more than the highest copy already holding the same table, so the
            // first copy gets 0, the second 1, and a number still in use is never given again.
            int countTable = Items.OfType<TableDesigner>().Where(x => x.Table.Equals(tb)).Select(x => x.CopyNumber + 1).DefaultIfEmpty(0).Max();
            TableDesigner designElement = new TableDesigner(tb) { IsMainEntity = false, CopyNumber = countTable, RelationID = relationID };
            Items.Add(designElement);
            // The index is the new designer's position after the Add, so its panel takes the next
            // free slot to the right. It is added directly because Items.Add does not trigger a
            // rebuild.
            Children.Add(CreateTable(designElement, Items.OfType<TableDesigner>().Count() - 1));
        }
        /// <summary>
        /// Handles the Click event of the item control.
        /// </summary>
        /// <param name="sender">The source of the event.</param>
        /// <param name="e">The <see cref="System.Windows.RoutedEventArgs"/> instance containing the event data.</param>
        void ItemDeleteTableClick(object sender, RoutedEventArgs e)
        {
            TableListBoxView item = sender as TableListBoxView;

            if (item == null)
                return;

            // Closing the first child panel asks the model to delete every table panel on the
            // canvas, not just that one.
            if (this.Children.IndexOf(item) == 0)
            {
                Children.OfType<TableListBoxView>().ToList().ForEach(DeleteTable);
                return;
            }
            DeleteTable(item);
        }

        /// <summary>
        /// Inicia el movimiento del panel al clickar sobre el panel asociado
        /// </summary>
        /// <param name="sender">Componente que origina la representación del panel</param>
        /// <param name="e">Evento de raton que lanza de accion</param>
        void ItemPanelMoved(object sender, RoutedEventArgs e)
        {
            ResizeablePanel panel = (ResizeablePanel)sender;
            PanelDeltaEventArgs pdea = (PanelDeltaEventArgs)e;

            // Keeps the panel inside the canvas horizontally. For example, with ActualWidth 800,
            // panel Width 200 and a new left of 670, the left edge is clamped to 600.
            double left = Math.Max(0, Canvas.GetLeft(panel) + pdea.OffsetX);
            left = Math.Min(left, ActualWidth - panel.Width);

            Canvas.SetLeft(panel, left);

            double top = Math.Max(0, Canvas.GetTop(panel) + pdea.OffsetY);
            top = Math.Min(top, ActualHeight - panel.Height);

            Canvas.SetTop(panel, top);
        }

        /// <summary>
        /// Evento al clickar dos veces sobre línea definida como clave foranea
        /// </summary>
        /// <param name="sender">Componente que origina la representación del panel</param>
        /// <param name="e">Evento que lanza de accion</param>
        void ItemForeignKeyDoubleClick(object sender, ForeignKeyRoutedEventArgs e)
        {
            // Only TableDesigner entries of Items are checked in this loop.
            // A relation already on the canvas is not added a second time.
            foreach (TableDesigner tb in Items.OfType<TableDesigner>())
                if (tb.RelationID.Equals(e.RelationID))
                    return;

            // The model receives the ids in this order: field, primary-key table, primary-key
            // field, relation.
            DesignerModel.UpdateValue(new[] { e.FieldId, e.PrimaryKeyTable, e.PrimaryKeyField, e.RelationID}, (int)DesignActionType.ADD);

            AddTable(e.PrimaryKeyTable, e.FieldId, e.RelationID);
        }

        /// <summary>
        /// Accion de quitar la selección de un checkbox
        /// </summary>
        /// <param name="sender">Componente que origina la representación del panel</param>
        /// <param name="e">Evento que lanza de accion</param>
        void ItemSelectedFieldUnCheck(object sender, FieldSelectedRoutedEventArgs e)
        {
            // The model receives the field name first and then the table name, the same order used
            // for a check.
            DesignerModel.UpdateValue(new[] { e.FieldName, e.TableName }, (int)DesignActionType.UNSELECTFIELDDATABASERELATION);
        }
        /// <summary>
        /// Acción de añadir un checkbox
        /// </summary>
        /// <param name="sender">Componente que origina la representación del panel</param>
        /// <param name="e">Evento que lanza de accion</param>
        void ItemSelectedFieldCheck(object sender, FieldSelectedRoutedEventArgs e)
        {
            DesignerModel.UpdateValue(new[] { e.FieldName, e.TableName }, (int)DesignActionType.SELECTEDFIELDATABASERELATION);
        }

        #region Resize & Move methods
        /// <summary>
        /// Each axis is resized independently and only when the result stays positive. For example,
        /// ActualWidth 100 with OffsetX -120 would give -20, so the width is left unchanged.
        /// </summary>
        private static void ItemPanelResized(object sender, RoutedEventArgs e)
        {
            ResizeablePanel panel = (ResizeablePanel)sender;
            PanelDeltaEventArgs pdea = (PanelDeltaEventArgs)e;

            if (panel.ActualWidth + pdea.OffsetX > 0)
                panel.Width = panel.ActualWidth + pdea.OffsetX;
            if (panel.ActualHeight + pdea.OffsetY > 0)
                panel.Height = panel.ActualHeight + pdea.OffsetY;
        }
        #endregion

        #region Mouse Drag methods
        /// <summary>
        /// Calcula el tamaño necesario para contener los componentes
        /// </summary>
        /// <param name="constraint">Tamaño principal</param>
        /// <returns>Nuevo tamaño del componente modificado.</returns>
        protected override Size MeasureOverride(Size constraint)
        {
            // Unlike a plain Canvas, this reports the furthest right and bottom edge of any child
            // plus a 10-unit margin, so an enclosing scroll area can reach every panel. Unset
            // Left/Top count as 0. A child at Left 501 with width 200 gives a width of 711.
            Size size = new Size();
            foreach (UIElement element in InternalChildren)
            {
                double elementLeft = Canvas.GetLeft(element);
                double elementTop = Canvas.GetTop(element);
                elementLeft = double.IsNaN(elementLeft) ? 0 : elementLeft;
                elementTop = double.IsNaN(elementTop) ? 0 : elementTop;

                element.Measure(constraint);
                Size desiredSize = element.DesiredSize;
                if (!double.IsNaN(desiredSize.Width) && !double.IsNaN(desiredSize.Height))
                {
                    size.Width = Math.Max(size.Width, elementLeft + desiredSize.Width);
                    size.Height = Math.Max(size.Height, elementTop + desiredSize.Height);
                }
            }
            // add margin 
            size.Width += 10;
            size.Height += 10;
            return size;
        }

        /// <summary>
        /// Evento al mantener pulsado el raton para realizar el desplazamiento
        /// </summary>
        /// <param name="e">Evento lanzado al mantener pulsado el raton</param>
        protected override void OnPreviewMouseLeftButtonDown(MouseButtonEventArgs e)
        {
            base.OnPreviewMouseLeftButtonDown(e);
            FrameworkElement fw = Mouse.DirectlyOver as FrameworkElement;

            // A drag starts only when the element directly under the cursor carries the Tag
            // "DragElement". Any other press passes through untouched.
            if (fw == null || (string)fw.Tag != "DragElement")
                return;

            IsDragInProgress = false;

            // remember the location and which element
            OriginalCursorLocation = e.GetPosition(this);
            // Walks up from the event source to the direct canvas child. The setter captures the
            // mouse, so moves outside the panel still arrive.
            ElementBeingDragged = FindCanvasChild(e.Source as DependencyObject);

            if (ElementBeingDragged == null)
            {
                return;
            }

            // enable dragging if and only if the element is DragElement

            bool modifyLeftOffset;
            // Left is used when it is set. Otherwise Right is used and moves are mirrored.
            OriginalOffsetHorizontal = ResolveOffset(
                Canvas.GetLeft(ElementBeingDragged),
                Canvas.GetRight(ElementBeingDragged),
                out modifyLeftOffset);

            bool modifyTopOffset;
            OriginalOffsetVertical = ResolveOffset(
                Canvas.GetTop(ElementBeingDragged),
                Canvas.GetBottom(ElementBeingDragged),
                out modifyTopOffset);

            this.ModifyOffsetLeft = modifyLeftOffset;
            this.ModifyOffsetTop = modifyTopOffset;
            IsDragInProgress = true;
        }

        /// <summary>
        /// Evento del mouse al mover y arrastrar elementos
        /// </summary>
        /// <param name="e">Evento al mover el mouse</param>
        protected override void OnPreviewMouseMove(MouseEventArgs e)
        {
            base.OnPreviewMouseMove(e);
            if (ElementBeingDragged == null || !IsDragInProgress)
                return;

            // Left-anchored example: Left 100, pressed at X 150, cursor now at X 180 gives Left
            // 130. Right-anchored: Right 100 with the same move gives Right 70.
            Point cursorLocation = e.GetPosition(this);
            // If the element is being dragged from a point beyond its top-left corner,
            // we must preserve the difference between the cursor's original location
            // and that corner.
            double currentHorizontalOffset = (this.ModifyOffsetLeft)
                ? this.OriginalOffsetHorizontal + (cursorLocation.X - this.OriginalCursorLocation.X)
                : this.OriginalOffsetHorizontal + (this.OriginalCursorLocation.X - cursorLocation.X);

            double currentVerticalOffset = (this.ModifyOffsetTop)
                ? this.OriginalOffsetVertical + (cursorLocation.Y - this.OriginalCursorLocation.Y)
                : this.OriginalOffsetVertical + (this.OriginalCursorLocation.Y - cursorLocation.Y);

            // An element that uses absolute positioning will respond to any of the Left/Top or Right/Bottom combinations

            // If it cannot find a valid value for a {Left/Right} or {Top/Bottom} combo,
            // then it uses Left and Top by default.
            if (ModifyOffsetLeft)
                Canvas.SetLeft(ElementBeingDragged, currentHorizontalOffset);
            else
                Canvas.SetRight(ElementBeingDragged, currentHorizontalOffset);

            if (ModifyOffsetTop)
                Canvas.SetTop(ElementBeingDragged, currentVerticalOffset);
            else
                Canvas.SetBottom(ElementBeingDragged, currentVerticalOffset);
        }

        protected override void OnPreviewMouseUp(MouseButtonEventArgs e)
        {
            base.OnPreviewMouseUp(e);
            // Releasing any mouse button ends the drag. Setting null releases the mouse capture.
            ElementBeingDragged = null;
        }
        #endregion

        /// <summary>
        /// Obtiene un elemento de tipo booleano en función de si el panel obtiene la propiedad IsDrageble
        /// </summary>
        /// <param name="uiElement">Elemento</param>
        /// <returns>Verdadero si el elemento se puede arrastrar</returns>
        public static bool GetIsDragable(UIElement uiElement)
        {
            // A null element is reported as not draggable.
            return uiElement != null && (bool)uiElement.GetValue(IsDragableProperty);
        }
        /// <summary>
        /// Añadir la posibilidad de arrastrar un componente
        /// </summary>
        /// <param name="uiElement">Elemento</param>
        /// <param name="value">Variable para el arrastre verdadero o falso</param>
        public static void SetIsDragable(UIElement uiElement, bool value)
        {
            if (uiElement != null)
            {
                uiElement.SetValue(IsDragableProperty, value);
            }
        }


        public static IList GetItems(DependencyObject source)
        {
            return (IList)source.GetValue(ItemsProperty);
        }

        public static void SetItems(DependencyObject source, IList value)
        {
            source.SetValue(ItemsProperty, value);
        }

        /// <summary>
        /// Calcula los desfases del elemento
        /// </summary>
        /// <param name="side1">Desfase del lado 1</param>
        /// <param name="side2">Desfase del lado 2</param>
        /// <param name="useSide1">Variable que va a modificar si el elemento calculado es de side1 o de side2</param>
        /// <returns>Desfase del componente</returns>
        private static double ResolveOffset(double side1, double side2, out bool useSide1)
        {
            // Use Canvas.Left/Top, or Right/Bottom. If one of the properties has no valid value,
            // use the other.
            useSide1 = true;
            if (!double.IsNaN(side1))
                return side1;

            if (double.IsNaN(side2))
                return 0;

            useSide1 = false;
            return side2;
        }

        /// <summary>
        /// Encontrar elemento hijo que sobre un padre dado
        /// </summary>
        /// <param name="depObj">Dependencia del elemento</param>
        /// <returns>Elemento desde el padre</returns>
        public UIElement FindCanvasChild(DependencyObject depObj)
        {
            // Returns the ancestor that is a direct child of this canvas, or null if the walk
            // reaches the root without finding one.
            while (depObj != null)
            {
                UIElement candidate = depObj as UIElement;
                if (candidate != null && Children.Contains(candidate))
                {
                    break;
                }

                DependencyObject parent;

                // VisualTreeHelper.GetParent only accepts Visual or Visual3D. Other objects, such
                // as text content elements, only have a logical parent.
                parent = depObj is Visual || depObj is System.Windows.Media.Media3D.Visual3D ? VisualTreeHelper.GetParent(depObj) : LogicalTreeHelper.GetParent(depObj);
                // If we don't do Visual stuff here, LogicalTreeHelper will crash the app eventually when we mouse over stuff.

                depObj = parent;

            }
            return depObj as UIElement;
        }


    }
}
