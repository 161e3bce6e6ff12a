/*
 * Checks the event provider against the control that CreateObject makes, through FileSystemAddFile
 * and FileSystemAddTree because they raise their events at once. One test adds a handler twice and
 * expects one call per addition, in the order added. It then expects removing one copy to drop the
 * earliest, removing a handler never added to change nothing, and removing the last handler then
 * adding again to start from an empty connection. The other test disposes the provider and expects
 * no calls, then expects a handler added after Dispose to be heard.
 */
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Xunit;

namespace Burner_ActiveX.Tests
{
    /// <summary>
    /// The event provider over the control that CreateObject makes, as the form's control joins
    /// them. The control's FileSystemAddFile and FileSystemAddTree raise their events at once.
    /// </summary>
    public class EventProviderTests
    {
        /// <summary>
        /// Each test gets a fresh control, since xUnit creates the class anew for every test.
        /// </summary>
        private readonly object control = Interaction.CreateObject("Burner_ActiveX.cBurner");
        private readonly List<string> heard = new List<string>();

        private cBurner___v0 Burner => (cBurner___v0)control;

        [Fact]
        public void EachHandlerHasItsOwnSinkAndRemovingOneLeavesTheOthers()
        {
            __cBurner_Event events = new __cBurner_EventProvider(control);
            __cBurner_FileSystemAddFileEventHandler first = sFile => heard.Add("first " + sFile);
            __cBurner_FileSystemAddFileEventHandler second = sFile => heard.Add("second " + sFile);
            events.FileSystemAddFileEvent += first;
            events.FileSystemAddFileEvent += second;
            events.FileSystemAddFileEvent += first;
            Burner.FileSystemAddFile("a");
            Assert.Equal(new[] { "first a", "second a", "first a" }, heard);

            heard.Clear();
            events.FileSystemAddFileEvent -= first;
            // A new lambda is a different delegate from any added, so this removal finds nothing.
            events.FileSystemAddFileEvent -= sFile => heard.Add("unknown");
            Burner.FileSystemAddFile("b");
            Assert.Equal(new[] { "second b", "first b" }, heard);

            // Removing the last one disconnects, and the next handler connects again.
            heard.Clear();
            events.FileSystemAddFileEvent -= second;
            events.FileSystemAddFileEvent -= first;
            // Heard by nobody, as both handlers are gone.
            Burner.FileSystemAddFile("c");
            events.FileSystemAddFileEvent += second;
            Burner.FileSystemAddFile("d");
            Assert.Equal(new[] { "second d" }, heard);
        }

        [Fact]
        public void DisposeUnadvisesEverySink()
        {
            __cBurner_EventProvider provider = new __cBurner_EventProvider(control);
            __cBurner_Event events = provider;
            events.FileSystemAddFileEvent += sFile => heard.Add(sFile);
            events.FileSystemAddTreeEvent += sTree => heard.Add(sTree);
            provider.Dispose();
            Burner.FileSystemAddFile("a");
            // The trailing separator shows the event passes the text unchanged.
            Burner.FileSystemAddTree("b\\");
            Assert.Empty(heard);

            events.FileSystemAddTreeEvent += sTree => heard.Add(sTree);
            Burner.FileSystemAddTree("c\\");
            Assert.Equal(new[] { "c\\" }, heard);
        }
    }
}
