using System;
using System.IO;
using Microsoft.Win32;
using Xunit;

// The fixture sets MONO_REGISTRY_PATH while running; a setenv beside another test's first control
// (which reads DISPLAY) can lose the display, so the tests run one after another.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace TweakUtils.ControlsTests
{
    /// <summary>
    /// Points Mono's file-backed registry (HKCR and HKLM live under MONO_REGISTRY_PATH, by default
    /// /etc/mono/registry) at a folder in the test output, and creates the keys Windows always has.
    /// </summary>
    public sealed class RegistryFixture
    {
        public const string NameSpace = @"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace";

        public RegistryFixture()
        {
            bool mono = Type.GetType("Mono.Runtime") != null;
            string store = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "registry");
            if (mono)
            {
                if (Directory.Exists(store)) Directory.Delete(store, true);
                Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", store);
            }
            Registry.ClassesRoot.CreateSubKey("CLSID").Close();
            if (mono && !Directory.Exists(Path.Combine(store, "ClassesRoot")))
                throw new InvalidOperationException("Mono's registry is not kept in " + store);
            Registry.LocalMachine.CreateSubKey(NameSpace).Close();
        }
    }

    public class ControlPanelTests : IClassFixture<RegistryFixture>
    {
        static string NewGuid() => "{" + Guid.NewGuid().ToString().ToUpper() + "}";

        [Fact]
        public void AddItemRegistersTheEntryAndRemoveItemTakesItOut()
        {
            string guid = NewGuid();
            Assert.False(ControlPanel.CheckItem(guid));

            ControlPanel.AddItem(new ControlPanel.ControlPanelItem(guid, "TweakUtils", "Windows anpassen", "/opt/tu/TweakUtils.exe", null, true));

            Assert.True(ControlPanel.CheckItem(guid));
            using (RegistryKey entry = Registry.ClassesRoot.OpenSubKey(@"CLSID\" + guid))
            {
                Assert.Equal("TweakUtils", entry.GetValue(null));
                Assert.Equal("Windows anpassen", entry.GetValue("InfoTip"));
                Assert.Equal("/opt/tu/TweakUtils.exe", entry.OpenSubKey(@"Shell\Open\command").GetValue(null));
                Assert.Equal(30, entry.OpenSubKey("ShellFolder").GetValue("Attributes"));
                Assert.Equal(RegistryValueKind.DWord, entry.OpenSubKey("ShellFolder").GetValueKind("Attributes"));
            }
            Assert.Equal("TweakUtils", Registry.LocalMachine.OpenSubKey(RegistryFixture.NameSpace + @"\" + guid).GetValue(null));

            ControlPanel.RemoveItem(guid);

            Assert.False(ControlPanel.CheckItem(guid));
            Assert.Null(Registry.LocalMachine.OpenSubKey(RegistryFixture.NameSpace + @"\" + guid));
        }

        [Fact]
        public void TheIconIsTheGivenPathOrTheExecutablesFirstIconAndOneIsRequired()
        {
            string guid = NewGuid();
            Func<string> icon = () => (string)Registry.ClassesRoot.OpenSubKey(@"CLSID\" + guid + @"\DefaultIcon").GetValue(null);

            ControlPanel.AddItem(new ControlPanel.ControlPanelItem(guid, "A", "B", "/opt/tu/a.exe", "/opt/tu/a.ico,2", false));
            Assert.Equal("/opt/tu/a.ico,2", icon());

            // Adding the same GUID again overwrites, and the executable's icon wins over a given one.
            ControlPanel.AddItem(new ControlPanel.ControlPanelItem(guid, "A", "B", "/opt/tu/a.exe", "/opt/tu/a.ico", true));
            Assert.Equal("/opt/tu/a.exe,0", icon());
            ControlPanel.RemoveItem(guid);

            Assert.Throws<ArgumentException>(() => new ControlPanel.ControlPanelItem(guid, "A", "B", "/opt/tu/a.exe", "", false));
            Assert.Throws<ArgumentException>(() => new ControlPanel.ControlPanelItem(guid, "A", "B", "/opt/tu/a.exe", null, false));
        }

        [Fact]
        public void RemovingAnUnregisteredItemFailsAndOnlyTheClsidKeyCounts()
        {
            string guid = NewGuid();
            Assert.Throws<ArgumentException>(() => ControlPanel.RemoveItem(guid));

            // A NameSpace entry without its CLSID key is not an item, and RemoveItem leaves it.
            Registry.LocalMachine.CreateSubKey(RegistryFixture.NameSpace + @"\" + guid).Close();
            Assert.False(ControlPanel.CheckItem(guid));
            Assert.Throws<ArgumentException>(() => ControlPanel.RemoveItem(guid));
            Assert.NotNull(Registry.LocalMachine.OpenSubKey(RegistryFixture.NameSpace + @"\" + guid));
            Registry.LocalMachine.DeleteSubKey(RegistryFixture.NameSpace + @"\" + guid);
        }
    }
}
