/*
 * Lets callers attach and detach a plain EventHandler on either a WPF routed event of an element
 * or a CLR event found by name through reflection. Both subclasses pass each handler through a
 * UniqueConverter. The wrapper delegate made when a handler is added is then the same one handed
 * back when it is removed, so the event can find that wrapper and detach it. Adds and removes must
 * be paired for each handler.
 */
using System;
using System.Windows;
using System.Reflection;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public abstract class EventInstanceBase {
        public abstract void AddHandler(EventHandler handler);
        public abstract void RemoveHandler(EventHandler handler);
    }
    public class RoutedEventInstance : EventInstanceBase {
        public RoutedEventInstance(RoutedEvent routedEvent, Func<UIElement> getUIElementDelegate) {
            // The converter builds one RoutedEventHandler for each distinct EventHandler and
            // counts how often it is in use.
            this.handlers = new UniqueConverter<EventHandler, RoutedEventHandler>(new Func<EventHandler, RoutedEventHandler>(CreateRoutedEventHandler));
            this.RoutedEvent = routedEvent;
            this.GetUIElementDelegate = getUIElementDelegate;
        }
        UniqueConverter<EventHandler, RoutedEventHandler> handlers;
        public RoutedEvent RoutedEvent { get; private set; }
        public Func<UIElement> GetUIElementDelegate { get; private set; }
        public UIElement UIElement { get; private set; }
        public override void AddHandler(EventHandler handler) {
            // The element is fetched anew on each add and kept for the removes.
            this.UIElement = GetUIElementDelegate();
            RoutedEventHandler routedEventHandler = handlers.Convert(handler);
            // Passing false for handledEventsToo means the handler is skipped for events already
            // marked handled.
            this.UIElement.AddHandler(RoutedEvent, routedEventHandler, false);
        }
        public override void RemoveHandler(EventHandler handler) {
            RoutedEventHandler routedEventHandler = this.handlers.Release(handler);
            this.UIElement.RemoveHandler(RoutedEvent, routedEventHandler);
        }
        RoutedEventHandler CreateRoutedEventHandler(EventHandler eventHandler) {
            // RoutedEventArgs derives from EventArgs, so the routed arguments pass straight
            // through to the plain handler.
            return new RoutedEventHandler((d, e) => eventHandler(d, e));
        }
    }
    public class EventInstance : EventInstanceBase {
        /// <summary>
        /// The convert delegate must return a delegate of the event's handler type, or
        /// AddEventHandler rejects it.
        /// </summary>
        public EventInstance(string eventName, object sender, Func<EventHandler, Delegate> convert) {
            this.handlers = new UniqueConverter<EventHandler, Delegate>(convert);
            // Type.GetEvent(string) looks up public events on the sender's runtime type.
            this.EventInfo = sender.GetType().GetEvent(eventName);
            this.Sender = sender;
        }
        UniqueConverter<EventHandler, Delegate> handlers;
        public EventInfo EventInfo { get; private set; }
        public object Sender { get; private set; }
        public override void AddHandler(EventHandler handler) {
            Delegate wrapper = this.handlers.Convert(handler);
            this.EventInfo.AddEventHandler(Sender, wrapper);
        }
        public override void RemoveHandler(EventHandler handler) {
            Delegate wrapper = this.handlers.Release(handler);
            this.EventInfo.RemoveEventHandler(Sender, wrapper);
        }
    }
}
