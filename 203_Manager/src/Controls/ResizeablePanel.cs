/*
 * An Expander that the user can move by dragging its header and resize by dragging one of three
 * template grips. It does not change its own position or size; it only reports pixel deltas
 * through bubbling routed events, which a container applies. OnApplyTemplate finds the named
 * template parts, hides the close and toggle buttons as the flags require, and wires mouse-down on
 * the header and grips. A mouse-down records the start point and hooks move and button-up handlers
 * on the hosting window. Each move then raises PanelMoved or PanelResized with the step since the
 * last move, and button-up unhooks the handlers and resets the state.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Controls.Primitives;

namespace Manager.Controls
{
    public class ResizeablePanel : Expander
    {
        /// <summary>
        /// All four events bubble, so any ancestor can handle them. PanelDragged fires once when a
        /// header drag starts. PanelMoved and PanelResized fire on each qualifying mouse move and
        /// carry PanelDeltaEventArgs.
        /// </summary>
        public static readonly RoutedEvent PanelDraggedEvent = EventManager.RegisterRoutedEvent("PanelDraggedEvent", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(ResizeablePanel));
        public static readonly RoutedEvent PanelMovedEvent = EventManager.RegisterRoutedEvent("PanelMovedEvent", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(ResizeablePanel));
        public static readonly RoutedEvent PanelResizedEvent = EventManager.RegisterRoutedEvent("PanelResizedEvent", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(ResizeablePanel));
        public static readonly RoutedEvent CloseClickedEvent = EventManager.RegisterRoutedEvent("CloseClickedEvent", RoutingStrategy.Bubble, typeof(RoutedEventHandler), typeof(ResizeablePanel));

        public event RoutedEventHandler PanelDragged
        {
            add { AddHandler(PanelDraggedEvent, value); }
            remove { RemoveHandler(PanelDraggedEvent, value); }
        }

        public event RoutedEventHandler PanelMoved
        {
            add { AddHandler(PanelMovedEvent, value); }
            remove { RemoveHandler(PanelMovedEvent, value); }
        }

        public event RoutedEventHandler PanelResized
        {
            add { AddHandler(PanelResizedEvent, value); }
            remove { RemoveHandler(PanelResizedEvent, value); }
        }

        public event RoutedEventHandler CloseClicked
        {
            add { AddHandler(CloseClickedEvent, value); }
            remove { RemoveHandler(CloseClickedEvent, value); }
        }

        /// <summary>
        /// These are registered as attached properties, so a style or parent can set them on any
        /// UIElement. CanClose defaults to true and the other two to false. They are read only in
        /// OnApplyTemplate, so changing them after the template is applied does not rewire grips or
        /// change button visibility.
        /// </summary>
        public static readonly DependencyProperty CanResizeProperty = DependencyProperty.RegisterAttached("CanResize", typeof(bool), typeof(ResizeablePanel), new UIPropertyMetadata(false));

        public static readonly DependencyProperty CanMinimizeProperty = DependencyProperty.RegisterAttached("CanMinimize", typeof(bool), typeof(ResizeablePanel), new UIPropertyMetadata(false));

        public static readonly DependencyProperty CanCloseProperty = DependencyProperty.RegisterAttached("CanClose", typeof(bool), typeof(ResizeablePanel), new UIPropertyMetadata(true));

        /// <summary>
        /// The last mouse position relative to the window. It is advanced on every move, so the
        /// offsets are per-step deltas rather than totals since mouse-down.
        /// </summary>
        public Point CurrentPosition { get; private set; }
        
        public bool IsResizing { get; private set; }
        
        public bool IsMoving { get; private set; }

        public bool CanResize 
        {
            get { return (bool)GetValue(CanResizeProperty); }
            set { SetValue(CanResizeProperty, value); }
        }
        
        public bool CanMinimize
        {
            get { return (bool)GetValue(CanMinimizeProperty); }
            set { SetValue(CanMinimizeProperty, value); }
        }
        
        public bool CanClose
        {
            get { return (bool)GetValue(CanCloseProperty); }
            set { SetValue(CanCloseProperty, value); }
        }
        
        /// <summary>
        /// Returns false for a null element. The Set helpers do nothing for null.
        /// </summary>
        public static bool GetCanResize(UIElement uiElement)
        {
            return uiElement != null ? (bool)uiElement.GetValue(CanResizeProperty) : false;
        }

        public static void SetCanResize(UIElement uiElement, bool value)
        {
            if (uiElement != null)
            {
                uiElement.SetValue(CanResizeProperty, value);
            }
        }

        public static bool GetCanMinimize(UIElement uiElement)
        {
            return uiElement != null ? (bool)uiElement.GetValue(CanMinimizeProperty) : false;
        }

        public static void SetCanMinimize(UIElement uiElement, bool value)
        {
            if (uiElement != null)
            {
                uiElement.SetValue(CanMinimizeProperty, value);
            }
        }

        /// <summary>
        /// Returns false for a null element even though the registered default for CanClose is
        /// true.
        /// </summary>
        public static bool GetCanClose(UIElement uiElement)
        {
            return uiElement != null ? (bool)uiElement.GetValue(CanCloseProperty) : false;
        }

        public static void SetCanClose(UIElement uiElement, bool value)
        {
            if (uiElement != null)
            {
                uiElement.SetValue(CanCloseProperty, value);
            }
        }

        public FrameworkElement HeaderElement { get; private set; }

        /// <summary>
        /// Stays null until a template is applied with CanResize true. OnMouseLeftButtonDown checks
        /// for that null.
        /// </summary>
        public List<FrameworkElement> ResizeGrips { get; private set; }

        public FrameworkElement CurrentResizeGrip { get; private set; }

        /// <summary>
        /// The step of the most recent mouse move on each axis. Both are reset to zero on
        /// button-up.
        /// </summary>
        public double OffsetX { get; private set; }

        public double OffsetY { get; private set; }

        /// <summary>
        /// Falls back to the first active application window. Enumerable.First throws if no window
        /// is active.
        /// </summary>
        public Window ActiveWindow
        {
            get { return Application.Current.Windows.OfType<Window>().Where(x => x.IsActive).First(); }
        }
        
        public override void OnApplyTemplate()
        {
            base.OnApplyTemplate();

            // The panel can only be moved if the template has a part named PART_Header.
            HeaderElement = this.Template.FindName("PART_Header", this) as FrameworkElement;
            if (HeaderElement != null)
            {
                HeaderElement.MouseLeftButtonDown += new MouseButtonEventHandler(OnMouseLeftButtonDown);
            }
            ButtonBase closeButton = this.Template.FindName("PART_CloseButton", this) as ButtonBase;
            if (closeButton != null)
            {
                // The close handler is wired only when CanClose is true. Otherwise the button is
                // set to Hidden, which keeps its layout space.
                if (CanClose)
                {
                    closeButton.Click += new RoutedEventHandler(OnCloseButtonClicked);
                }
                else
                {
                    closeButton.Visibility = Visibility.Hidden;
                }
            }
            if (!CanMinimize)
            {
                ButtonBase toggleButton = this.Template.FindName("PART_ToggleButton", this) as ButtonBase;
                if (toggleButton != null) 
                {
                    toggleButton.Visibility = Visibility.Hidden;
                }
            }

            // Without CanResize the grips are never looked up, so ResizeGrips stays null and
            // resizing cannot start.
            if (!CanResize) 
            {
                return;
            }

            // When CanResize is true, all three named grips must exist in the template, because
            // the loop below subscribes to every entry.
            ResizeGrips = new List<FrameworkElement>()
            {
                this.Template.FindName("PART_ResizeGrip", this) as FrameworkElement,
                this.Template.FindName("PART_ResizeGripNS", this) as FrameworkElement,
                this.Template.FindName("PART_ResizeGripWE", this) as FrameworkElement
            };

            foreach (FrameworkElement grip in ResizeGrips)
            {
                grip.MouseLeftButtonDown += new MouseButtonEventHandler(OnMouseLeftButtonDown);
            }
        }

        private void OnCloseButtonClicked(object sender, RoutedEventArgs e)
        {
            // Retags the button's Click arguments as CloseClicked and raises them from the panel,
            // so listeners see the panel's own event.
            e.RoutedEvent = ResizeablePanel.CloseClickedEvent; 
            RaiseEvent(e);
        }

        private void OnMouseLeftButtonDown(object sender, MouseButtonEventArgs e)
        {
            FrameworkElement element = sender as FrameworkElement;
            // Positions are measured against the window that hosts the panel. If the panel is not
            // in a window's tree, the active window is used instead.
            Window window = Window.GetWindow(this) ?? this.ActiveWindow;
            CurrentPosition = e.GetPosition(window);
            
            // A header press sets IsMoving and announces the drag. A grip press sets IsResizing
            // and remembers which grip was pressed, so Parent_MouseMove can choose the axes.
            if (element == HeaderElement)
            {
                IsMoving = true;
                RaiseEvent(new RoutedEventArgs(ResizeablePanel.PanelDraggedEvent, this));
            }
            if (ResizeGrips != null && ResizeGrips.Contains(element))
            {
                IsResizing = true;
                CurrentResizeGrip = element;
            }

            // Removing before adding keeps a single subscription per window, even if two presses
            // arrive without a release between them. The handlers sit on the window so the drag
            // keeps tracking when the pointer leaves the panel.
            window.MouseMove -= new MouseEventHandler(Parent_MouseMove);
            window.MouseLeftButtonUp -= new MouseButtonEventHandler(Parent_MouseLeftButtonUp);
            window.MouseMove += new MouseEventHandler(Parent_MouseMove);
            window.MouseLeftButtonUp += new MouseButtonEventHandler(Parent_MouseLeftButtonUp);
            // Capturing the mouse keeps it routed to the pressed element while dragging. Those
            // events still bubble up to the window handlers.
            element.CaptureMouse();
        }

        private void Parent_MouseLeftButtonUp(object sender, MouseButtonEventArgs e)
        {
            Window window = (Window)sender;
            window.MouseMove -= new MouseEventHandler(Parent_MouseMove);
            window.MouseLeftButtonUp -= new MouseButtonEventHandler(Parent_MouseLeftButtonUp);
            // Passing null releases capture from whichever element holds it.
            Mouse.Capture(null);

            Cursor = Cursors.Arrow;
            IsResizing = false;
            IsMoving = false;
            CurrentResizeGrip = null;
            OffsetX = 0;
            OffsetY = 0;
        }

        private void Parent_MouseMove(object sender, MouseEventArgs e)
        {
            Point newPosition = e.GetPosition((Window)sender);

            // The grip name selects the axes: the corner grip moves both axes, NS moves only Y,
            // and WE moves only X. With no grip (a header move), both axes are used. During an NS
            // drag, OffsetX stays at the zero set on the last button-up. The cursor changes only
            // while resizing.
            switch (CurrentResizeGrip != null ? CurrentResizeGrip.Name : null)
            {
                case "PART_ResizeGrip":
                    this.OffsetX = newPosition.X - CurrentPosition.X;
                    this.OffsetY = newPosition.Y - CurrentPosition.Y;
                    if (IsResizing)
                    {
                        Cursor = Cursors.SizeNWSE;
                    }
                    break;
                case "PART_ResizeGripNS":
                    this.OffsetY = newPosition.Y - CurrentPosition.Y;
                    if (IsResizing)
                    {
                        Cursor = Cursors.SizeNS;
                    }
                    break;
                case "PART_ResizeGripWE":
                    this.OffsetX = newPosition.X - CurrentPosition.X;
                    if (IsResizing)
                    {
                        Cursor = Cursors.SizeWE;
                    }
                    break;
                default:
                    this.OffsetX = newPosition.X - CurrentPosition.X;
                    this.OffsetY = newPosition.Y - CurrentPosition.Y;
                    break;
            }
            // Advancing the position here makes the next offset incremental. For example, moving
            // from (100,50) to (103,50) gives OffsetX 3, and the next move is measured from 103.
            CurrentPosition = newPosition;
            // If both axes moved less than one pixel, nothing is raised. The position has already
            // advanced, so small steps are dropped rather than added up. For example, (100,50) to
            // (100.4,50.3) raises nothing, and the next step is measured from (100.4,50.3).
            if (OffsetX < 1 && OffsetX > -1 && OffsetY < 1 && OffsetY > -1)
            {
                return;
            }

            PanelDeltaEventArgs event_args = new PanelDeltaEventArgs() { };
            if (IsMoving)
            {
                event_args.RoutedEvent = ResizeablePanel.PanelMovedEvent;
            }
            // IsResizing is checked last, so PanelResized wins if both flags are set.
            if (IsResizing)
            {
                event_args.RoutedEvent = ResizeablePanel.PanelResizedEvent;
            }
            event_args.OffsetX = OffsetX;
            event_args.OffsetY = OffsetY;
            event_args.Source = this;
            RaiseEvent(event_args);
        }
    }

    /// <summary>
    /// Carries one mouse-move step in window units. Receivers add it to the panel's position or
    /// size.
    /// </summary>
    public class PanelDeltaEventArgs : RoutedEventArgs
    {
        public double OffsetX { get; set; }
        public double OffsetY { get; set; }
    }
}
