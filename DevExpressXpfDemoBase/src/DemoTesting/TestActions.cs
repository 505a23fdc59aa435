/*
 * Defines the steps a testing fixture runs one after another. Start hands each action the fixture,
 * and the action runs its delegate on some trigger: at once, on an event, on a timer tick, through
 * the dispatcher queue, or after a layout pass. DoAction then calls the fixture's
 * ProcessNextAction, which moves the chain on. ConditionAction is the exception: it only records
 * itself on the fixture and never calls DoAction itself.
 */
using System;
using System.Windows.Threading;
using System.ServiceModel;
using System.ServiceModel.Channels;
using DevExpress.DemoBase.DemoTesting;
using System.Threading;
using DevExpress.Xpf.DemoBase.DemoBase.Native;
using System.Windows;
using DevExpress.Xpf.DemoBase.Helpers;
namespace DevExpress.Xpf.DemoBase.DemoTesting {
	#region internal friend class TestActionBase
	/// <summary>
	/// Start must run before DoAction. With processNextAction true, DoAction uses the fixture
	/// stored here.
	/// </summary>
	public abstract class TestActionBase {
		BaseTestingFixture fixture;
		internal int ID { get; set; }
		internal Condition StartCondition { get; private set; }
		Action Action { get; set; }
		protected TestActionBase(Action action) : this(action, null) { }
		protected TestActionBase(Action action, Condition startCondition) {
			Action = action;
			StartCondition = startCondition;
		}
		public virtual void Start(BaseTestingFixture fixture) {
			this.fixture = fixture;
		}
		public void DoAction() { DoAction(true); }
		/// <summary>
		/// A null delegate is allowed. Passing false runs the delegate without advancing the
		/// fixture.
		/// </summary>
		public void DoAction(bool processNextAction) {
			if(Action != null)
				Action();
			if(processNextAction)
				fixture.ProcessNextAction();
		}
	}
	#endregion
	#region internal friend class StartConditionAction
	/// <summary>
	/// Runs at once, like SimpleAction. The only difference is that it passes a StartCondition to
	/// the base.
	/// </summary>
	public class StartConditionAction : TestActionBase {
		public StartConditionAction(Action action, Condition startCondition) : base(action, startCondition) { }
		public override void Start(BaseTestingFixture fixture) {
			base.Start(fixture);
			DoAction();
		}
	}
	#endregion
	#region internal friend class SimpleAction
	public class SimpleAction : TestActionBase {
		public SimpleAction(Action action) : base(action) { }
		public override void Start(BaseTestingFixture fixture) {
			base.Start(fixture);
			DoAction();
		}
	}
	#endregion
	#region internal friend class ConditionAction
	public class ConditionAction : TestActionBase {
		public Condition Condition { get; private set; }
		public ConditionAction(Condition condition, Action action)
			: base(action) {
			Condition = condition;
		}
		public override void Start(BaseTestingFixture fixture) {
			base.Start(fixture);
			// Nothing runs here. The action is left in the fixture's currentConditionAction for
			// the fixture to handle.
			fixture.currentConditionAction = this;
		}
	}
	#endregion
	#region internal friend class EventActionBase
	public abstract class EventActionBase : TestActionBase {
		Action preeventAction;
		protected abstract void UnsubscribeEvent();
		protected abstract void SubscribeEvent();
		protected EventActionBase(Action action, Action preeventAction) : base(action) {
			this.preeventAction = preeventAction;
		}
		protected EventActionBase(Action action, Condition startCondition, Action preeventAction) : base(action, startCondition) {
			this.preeventAction = preeventAction;
		}
		/// <summary>
		/// Subscribing before the pre-event delegate runs means an event that this delegate raises
		/// synchronously is not missed.
		/// </summary>
		public override void Start(BaseTestingFixture fixture) {
			base.Start(fixture);
			SubscribeEvent();
			if (preeventAction != null)
				preeventAction();	
		}
		/// <summary>
		/// The handler is removed first, so the action runs only once even if the event or timer
		/// fires again.
		/// </summary>
		protected void OnEvent(object sender, EventArgs e) {
			UnsubscribeEvent();
			DoAction();
		}
	}
	#endregion
	public class EventAction : EventActionBase {
		DevExpress.Xpf.DemoBase.Helpers.EventInstanceBase eventInstance;
		public EventAction(DevExpress.Xpf.DemoBase.Helpers.EventInstanceBase eventInstance, Action action, Condition startCondition, Action preeventAction)
			: base(action, startCondition, preeventAction) {
			this.eventInstance = eventInstance;
		}
		protected override void SubscribeEvent() { eventInstance.AddHandler(OnEvent); }
		protected override void UnsubscribeEvent() { eventInstance.RemoveHandler(OnEvent); }
	}
	#region internal friend class DispatcherTimerAction
	/// <summary>
	/// Passes no pre-event delegate. A new timer is made on each Start, with Background priority
	/// unless a priority is given.
	/// </summary>
	public class DispatcherTimerAction : EventActionBase {
		readonly DispatcherPriority priority;
		readonly TimeSpan interval;
		DispatcherTimer timer;
		public DispatcherTimerAction(TimeSpan interval, Action action) : this(DispatcherPriority.Background, interval, action) { }
		public DispatcherTimerAction(DispatcherPriority priority, TimeSpan interval, Action action) : base(action, null) {
			this.priority = priority;
			this.interval = interval;
		}
		protected override void SubscribeEvent() {
			timer = new DispatcherTimer(priority) { Interval = interval };
			timer.Tick += OnEvent;
			timer.Start();
		}
		protected override void UnsubscribeEvent() {
			// Stopping the timer makes it one-shot. The next tick would otherwise come after the
			// handler is gone.
			timer.Tick -= OnEvent;
			timer.Stop();
		}
	}
	#endregion
	#region internal friend class DispatcherBeginInvokeAction
	public class DispatcherBeginInvokeAction : TestActionBase {
		readonly DispatcherPriority priority;
		public DispatcherBeginInvokeAction(DispatcherPriority priority, Action action) : base(action) {
			this.priority = priority;
		}
		public override void Start(BaseTestingFixture fixture) {
			base.Start(fixture);
			// The action is queued on the root element's dispatcher. It runs after Start returns,
			// once queued work of higher priority is done.
			fixture.RootElementInstance.Dispatcher.BeginInvoke(new ThreadStart(DoAction), priority);
		}
	}
	#endregion
	#region internal friend class UpdateLayoutAndDoEventsAction
	public class UpdateLayoutAndDoEventsAction : TestActionBase {
		public UpdateLayoutAndDoEventsAction(Action action) : base(action) { }
		public override void Start(BaseTestingFixture fixture) {
			base.Start(fixture);
			// Flushes layout and pending dispatcher work before the action runs.
			fixture.UpdateLayoutAndDoEvents();
			DoAction();
		}
	}
	#endregion
}
