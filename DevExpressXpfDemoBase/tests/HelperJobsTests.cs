/*
 * Exercises small helpers of the demo base: subscribing to an event by its name, a converter that
 * shares one result per key, the owners of a layout calculator, generated order rows, chained data
 * load actions, joined exception messages and a typed list filter. Each test builds its input from
 * local classes that record what happens to them, then checks one rule: an order of calls, a
 * count, a value or a thrown exception.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;
using System.Windows;
using DevExpress.Xpf.DemoBase.DataClasses;
using DevExpress.Xpf.DemoBase.Helpers;
using Xunit;

namespace DevExpress.Xpf.DemoBase.Tests {
    /// <summary>
    /// Raises DemoAppear on demand, so a test can count the handlers that hear it.
    /// </summary>
    public class EventSource {
        public event EventHandler DemoAppear;
        public void Raise() { if(DemoAppear != null) DemoAppear(this, EventArgs.Empty); }
    }

    // Test fixtures listen to shell events by name through EventInstance (DemoBaseTesting).
    public class EventInstanceTests {
        [Fact]
        public void HandlerAddedByNameHearsTheEventUntilRemoved() {
            var source = new EventSource();
            // The lambda casts the handler passed to AddHandler to the EventHandler type the event
            // expects.
            var instance = new EventInstance("DemoAppear", source, h => (EventHandler)h);
            int calls = 0;
            EventHandler handler = (s, e) => calls++;
            instance.AddHandler(handler);
            source.Raise();
            instance.RemoveHandler(handler);
            source.Raise();
            // Only the first Raise reaches the handler; after RemoveHandler the second Raise does
            // not, so calls ends at 1.
            Assert.Equal(1, calls);
        }
    }

    // EventInstance keeps one wrapper per handler in a UniqueConverter, shared until the last release.
    public class UniqueConverterTests {
        [Fact]
        public void ReleasingAnUnknownSourceThrows() {
            // The factory makes a new object on each call, so Assert.Same proves the second
            // Convert reused the first result.
            var converter = new UniqueConverter<string, object>(s => new object());
            object first = converter.Convert("a");
            Assert.Same(first, converter.Convert("a"));
            // Two Convert calls need two Release calls, each returning the shared object; a third
            // Release finds no entry for "a" and throws KeyNotFoundException.
            Assert.Same(first, converter.Release("a"));
            Assert.Same(first, converter.Release("a"));
            Assert.Throws<KeyNotFoundException>(() => converter.Release("a"));
        }
    }

    // A layout calculator invalidates every panel that uses it, and forgets a removed one.
    public class LayoutCalculatorOwnersTests {
        /// <summary>
        /// Measure and Arrange do nothing, so the test sees only the owner bookkeeping that the
        /// calculator inherits.
        /// </summary>
        class Calculator : CustomPanelLayoutCalculator {
            public override void Measure(List<CustomPanelChildParameters> children, Size availableSize) { }
            public override void Arrange(List<CustomPanelChildParameters> children, Size finalSize) { }
        }
        /// <summary>
        /// Counts measure requests; arrange requests are not counted.
        /// </summary>
        class Owner : ICustomPanelLayoutCalculatorOwner {
            public int Measures;
            public void InvalidateMeasure() { Measures++; }
            public void InvalidateArrange() { }
        }

        [Fact]
        public void RemovedOwnerIsNoLongerInvalidated() {
            var calculator = new Calculator();
            Owner first = new Owner(), second = new Owner();
            calculator.AddOwner(first);
            calculator.AddOwner(second);
            calculator.InvalidateMeasure();
            calculator.RemoveOwner(first);
            calculator.InvalidateMeasure();
            // first hears only the call made before its removal, so 1, and second hears both
            // calls, so 2.
            Assert.Equal(1, first.Measures);
            Assert.Equal(2, second.Measures);
        }
    }

    // Sample rows for grid demos.
    public class SampleDataTests {
        [Fact]
        public void OrdersFollowTheirId() {
            // Index 22 is the last of 23 rows and has ID 23, so IDs count from 1; the other fields
            // are checked for this one ID.
            List<Order> orders = OrderDataSourceCreator.CreateDataSource(23);
            Order order = orders[22];
            Assert.Equal(23, order.ID);
            Assert.Equal("Name 23", order.Name);
            Assert.Equal(103m, order.Price);
            Assert.Equal(18, order.Quantity);
            Assert.Equal(DateTime.Today.AddDays(-3), order.OrderDate);
            // A count of zero gives an empty list.
            Assert.Empty(OrderDataSourceCreator.CreateDataSource(0));
        }
    }

    // Data providers fill one DataSet through a list of load actions.
    public class LoadActionsTests {
        /// <summary>
        /// Adds its name to the log when it runs, or throws with its name when fail is set, so the
        /// log shows which actions ran.
        /// </summary>
        class RecordingAction : ILoadDataAction {
            readonly string name; readonly List<string> log; readonly bool fail;
            public RecordingAction(string name, List<string> log, bool fail) { this.name = name; this.log = log; this.fail = fail; }
            public void LoadData(DataSet ds, OleDbDataAdapter adapter, OleDbConnection connection) {
                if(fail) throw new InvalidOperationException(name);
                log.Add(name);
            }
        }

        [Fact]
        public void ActionsRunInOrderAndAFailureStopsTheRest() {
            var log = new List<string>();
            var action = new LoadMultipleAction(new RecordingAction("Cars", log, false), new RecordingAction("Orders", log, true), new RecordingAction("Cities", log, false));
            // The adapter and the connection can be null here because the recording actions never
            // use them.
            Assert.Throws<InvalidOperationException>(() => action.LoadData(new DataSet(), null, null));
            // Only Cars ran: Orders threw, and Cities, which follows it, never started.
            Assert.Equal(new[] { "Cars" }, log);
        }
    }

    // A module that fails to load shows the messages of the whole exception chain.
    public class ErrorTextTests {
        [Fact]
        public void MessagesOfTheChainAreJoinedOutermostFirst() {
            var e = new Exception("outer", new ArgumentException("inner"));
            // Each message is followed by "\n", outermost exception first; a null exception gives
            // the empty string.
            Assert.Equal("outer\ninner\n", ExceptionHelper.GetMessage(e));
            Assert.Equal(string.Empty, ExceptionHelper.GetMessage(null));
        }

        [Fact]
        public void LinkFilterRejectsItemsOfAnotherType() {
            IList links = new ArrayList { "a", 1 };
            // The list mixes a string with an int; the filter throws InvalidCastException on the
            // int even though the predicate accepts every item.
            Assert.Throws<InvalidCastException>(() => links.Filter<string>(s => true));
        }
    }
}
