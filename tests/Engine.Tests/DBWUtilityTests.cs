using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using Engine;
using SolidWorks.Interop.sldworks;
using Xunit;

namespace Engine.Tests
{
    public class DBWUtilityTests
    {
        // Stands in for SolidWorks and keeps the command text of the last CallBack.
        private class SldWorksRecorder : RealProxy
        {
            public string LastCommand;
            public SldWorksRecorder() : base(typeof(ISldWorks)) { }
            public override IMessage Invoke(IMessage msg)
            {
                var call = (IMethodCallMessage)msg;
                LastCommand = (string)call.GetArg(2);
                return new ReturnMessage(0, null, 0, call.LogicalCallContext, call);
            }
        }

        // Like the save option beside it, tracking sends 1 to turn on and 0 to turn off.
        [Fact]
        public void TrackEventsSendsOneWhenEnabled()
        {
            var recorder = new SldWorksRecorder();
            var sldApp = (ISldWorks)recorder.GetTransparentProxy();

            new DBWUtility().TrackEvents(sldApp, true);
            Assert.Equal("TrackEvents 1", recorder.LastCommand);
            new DBWUtility().TrackEvents(sldApp, false);
            Assert.Equal("TrackEvents 0", recorder.LastCommand);
        }
    }
}
