/*
 * Each test builds an ActiveXControlStandIn from a control class and wraps it in an event
 * provider. It then adds handlers, fires events by DispId and checks what the handlers saw or
 * wrote back.
 */
using System.Collections.Generic;
using MMVARILib.Stubs;
using Xunit;

namespace MMVARILib.Tests {

    public class EventProviderTests {

        [Fact]
        public void ModemOnRxCharReachesTheHandlerUntilItIsRemoved() {
            var control = new ActiveXControlStandIn(typeof(MMVARIClass));
            _DMMVARIEvents_Event events = new _DMMVARIEvents_EventProvider(control);
            var received = new List<string>();
            _DMMVARIEvents_OnRxCharEventHandler handler = (nIndex, strChar, wChar) => received.Add(nIndex + ":" + strChar + ":" + wChar);

            events.OnRxChar += handler;
            // The arguments are boxed as short because MethodInfo.Invoke does not accept an int
            // for a short parameter. DispId 14 is the one the test expects OnRxChar to carry.
            control.Fire(typeof(_DMMVARIEvents), 14, (short) 1, "A", (short) 65);
            events.OnRxChar -= handler;
            // After removal the sink is unadvised, so this "B" event reaches no handler.
            control.Fire(typeof(_DMMVARIEvents), 14, (short) 1, "B", (short) 66);

            Assert.Equal(new[] { "1:A:65" }, received);
        }

        [Fact]
        public void ModemOnGetTxCharAnswerGoesBackToTheControl() {
            var control = new ActiveXControlStandIn(typeof(MMVARIClass));
            _DMMVARIEvents_Event events = new _DMMVARIEvents_EventProvider(control);
            events.OnGetTxChar += (ref short wChar) => wChar = (short) 'Q';
            var args = new object[] { (short) 0 };

            // args is passed in as the params array itself, so the value the handler writes to its
            // ref parameter is copied back into args[0].
            control.Fire(typeof(_DMMVARIEvents), 3, args);

            Assert.Equal((short) 'Q', args[0]);
        }

        [Fact]
        public void LevelMeterEventReachesOnlyItsOwnHandlerUntilRemoved() {
            var control = new ActiveXControlStandIn(typeof(XMMVLvlClass));
            _DXMMVLvlEvents_Event events = new _DXMMVLvlEvents_EventProvider(control);
            var moves = new List<short>();
            var ups = new List<short>();
            _DXMMVLvlEvents_OnRMouseMoveEventHandler onMove = level => moves.Add(level);
            events.OnRMouseMove += onMove;
            events.OnRMouseUp += level => ups.Add(level);

            control.Fire(typeof(_DXMMVLvlEvents), 6, (short) 42);
            events.OnRMouseMove -= onMove;
            control.Fire(typeof(_DXMMVLvlEvents), 6, (short) 43);

            Assert.Equal(new short[] { 42 }, moves);
            // The RMouseUp sink received both calls but dropped them, because its handler is not a
            // move handler.
            Assert.Empty(ups);
        }
    }
}
