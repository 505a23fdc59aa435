using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Threading;
using DevExpress.DemoBase.DemoTesting;

namespace DevExpress.Xpf.DemoBase.DemoTesting {
    /// <summary>
    /// Runs a queue of test actions against a running application. CreateActions fills the queue;
    /// each action, once done, calls ProcessNextAction. A ConditionAction parks itself in
    /// currentConditionAction and is run by a dispatcher timer as soon as its condition holds.
    /// Errors and progress go to TestService (EmptyTestService when none is given).
    /// </summary>
    public abstract class BaseTestingFixture {
        readonly List<TestActionBase> actions = new List<TestActionBase>();
        int nextActionIndex;
        internal ConditionAction currentConditionAction;
        DispatcherTimer conditionTimer;

        protected BaseTestingFixture() {
            TestService = new EmptyTestService(GetType().FullName);
        }
        public IWPFDemoTestService TestService { get; set; }
        public FrameworkElement RootElementInstance { get; private set; }
        public bool IsComplete { get; private set; }

        /// <summary>Builds the action queue and starts the first action on rootElement's dispatcher.</summary>
        public void Run(FrameworkElement rootElement) {
            RootElementInstance = rootElement;
            actions.Clear();
            nextActionIndex = 0;
            currentConditionAction = null;
            IsComplete = false;
            CreateActions();
            conditionTimer = new DispatcherTimer(TimeSpan.FromMilliseconds(100), DispatcherPriority.Background, OnConditionTimerTick, rootElement.Dispatcher);
            conditionTimer.Start();
            ProcessNextAction();
        }
        protected virtual void CreateActions() { }
        protected void AddAction(TestActionBase action) {
            action.ID = actions.Count;
            actions.Add(action);
        }
        protected void AddSimpleAction(Action action) {
            AddAction(new SimpleAction(action));
        }
        protected void AddConditionAction(Condition condition, Action action) {
            AddAction(new ConditionAction(condition, action));
        }
        protected void AddEventAction(DevExpress.Xpf.DemoBase.Helpers.EventInstanceBase eventInstance, Action action, Action preeventAction) {
            AddAction(new EventAction(eventInstance, action, null, preeventAction));
        }
        /// <summary>Starts the next queued action; past the last one the run is complete.</summary>
        public void ProcessNextAction() {
            currentConditionAction = null;
            if(IsComplete) return;
            if(nextActionIndex >= actions.Count) {
                Complete();
                return;
            }
            TestActionBase action = actions[nextActionIndex++];
            try {
                action.Start(this);
            } catch(Exception e) {
                Fail(e);
            }
        }
        /// <summary>Lays out the root element and runs everything the dispatcher has pending.</summary>
        public void UpdateLayoutAndDoEvents() {
            RootElementInstance.UpdateLayout();
            DispatcherFrame frame = new DispatcherFrame();
            RootElementInstance.Dispatcher.BeginInvoke(DispatcherPriority.Background, new DispatcherOperationCallback(f => {
                ((DispatcherFrame)f).Continue = false;
                return null;
            }), frame);
            Dispatcher.PushFrame(frame);
        }
        void OnConditionTimerTick(object sender, EventArgs e) {
            ConditionAction action = currentConditionAction;
            TestService.IAmAlive(action == null ? "running" : "waiting for action " + action.ID);
            if(action == null) return;
            try {
                if(action.Condition()) action.DoAction();
            } catch(Exception ex) {
                Fail(ex);
            }
        }
        /// <summary>Reports the failure and stops the run.</summary>
        protected void Fail(Exception e) {
            TestService.OnError(e.ToString());
            Complete();
        }
        void Complete() {
            if(IsComplete) return;
            IsComplete = true;
            currentConditionAction = null;
            if(conditionTimer != null) conditionTimer.Stop();
            TestService.TestComplete();
        }
    }
}
