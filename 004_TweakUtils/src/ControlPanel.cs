/*
 * Registers, detects and removes Control Panel entries by writing Windows registry keys. AddItem
 * writes a class entry under HKEY_CLASSES_ROOT\CLSID keyed by the item's GUID, then lists that
 * GUID under the Explorer Control Panel NameSpace key in HKEY_LOCAL_MACHINE. CheckItem looks only
 * at the CLSID side. RemoveItem deletes both sides, so all three calls must get the same GUID
 * string.
 */
using Microsoft.Win32;
using System;
using System.Linq;

namespace TweakUtils
{
    public class ControlPanel
    {
        public class ControlPanelItem
        {
            public ControlPanelItem(string guid, string name, string description, string path, string icon, bool useExeIcon)
            {
                Guid = guid;
                Name = name;
                Description = description;
                Path = path;
                Icon = icon;
                UseExeIcon = useExeIcon;

                // An item needs an icon source, either an explicit Icon path or the executable's
                // own icon. With UseExeIcon true, an empty Icon is accepted and AddItem ignores
                // Icon.
                if (String.IsNullOrEmpty(Icon) && UseExeIcon == false)
                {
                    throw new ArgumentException("No Icon was specified. Please enter an icon path or set 'useExeIcon' true to use the icon included in the executable file.");
                }
            }

            public string Guid { get; set; }
            public string Name { get; set; }
            public string Description { get; set; }
            public string Path { get; set; }
            public string Icon { get; set; }
            public bool UseExeIcon { get; set; }
        }

        /// <summary>
        /// Add an item to Control Panel using the specified configuration.
        /// </summary>
        /// <param name="item">A configuration of a Control Panel item</param>
        public static void AddItem(ControlPanelItem item)
        {
            /* Main entries */
            RegistryKey clsid = Registry.ClassesRoot.OpenSubKey("CLSID", true);
            // CreateSubKey opens the key if it already exists, so adding the same GUID twice
            // overwrites the values instead of failing.
            clsid.CreateSubKey(item.Guid).Close();

            RegistryKey controlPanelEntry = clsid.OpenSubKey(item.Guid, true);
            // A null value name sets the key's default value, which holds the display name.
            controlPanelEntry.SetValue(null, item.Name, RegistryValueKind.String);
            controlPanelEntry.SetValue("InfoTip", item.Description, RegistryValueKind.String);

            // Each subkey is created and closed here, then reopened for writing below.
            controlPanelEntry.CreateSubKey("DefaultIcon").Close();
            controlPanelEntry.CreateSubKey("Shell").Close();
            controlPanelEntry.CreateSubKey(@"Shell\Open").Close();
            controlPanelEntry.CreateSubKey(@"Shell\Open\command").Close();
            controlPanelEntry.CreateSubKey("ShellFolder").Close();

            RegistryKey defaultIcon = controlPanelEntry.OpenSubKey("DefaultIcon", true);
            if (item.UseExeIcon)
            {
                // For example, a Path of C:\Tools\app.exe gives C:\Tools\app.exe,0, which is the
                // first icon resource inside the executable.
                defaultIcon.SetValue(null, item.Path + ",0", RegistryValueKind.String);
            }
            else
            {
                defaultIcon.SetValue(null, item.Icon, RegistryValueKind.String);
            }
            defaultIcon.Close();

            RegistryKey openCommand = controlPanelEntry.OpenSubKey(@"Shell\Open\command", true);
            // The open command is Path alone, so the item launches that executable with no
            // arguments.
            openCommand.SetValue(null, item.Path, RegistryValueKind.String);
            openCommand.Close();

            RegistryKey shellFolder = controlPanelEntry.OpenSubKey("ShellFolder", true);
            shellFolder.SetValue("Attributes", 30, RegistryValueKind.DWord);
            shellFolder.Close();
            controlPanelEntry.Close();
            clsid.Close();

            /* Namespace register */
            RegistryKey cpanel = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", true);
            // This NameSpace key lists the GUID in Control Panel, and the CLSID entry above
            // supplies its name, icon and command.
            cpanel.CreateSubKey(item.Guid).Close();
            RegistryKey nameSpaceEntry = cpanel.OpenSubKey(item.Guid, true);
            nameSpaceEntry.SetValue(null, item.Name, RegistryValueKind.String);
            nameSpaceEntry.Close();
            cpanel.Close();
        }

        /// <summary>
        /// Check if an entry exists in the registry for a specified GUID.
        /// </summary>
        /// <param name="guid">GUID of an item to look for</param>
        /// <returns>True if item exists in registry; otherwise, false</returns>
        public static bool CheckItem(string guid)
        {
            // Only the CLSID key is checked, so an item whose NameSpace key was removed separately
            // still reports true.
            RegistryKey key = Registry.ClassesRoot.OpenSubKey("CLSID\\" + guid);
            if (key is null)
            {
                return false; // this key is null, signifies it doesn't exist
            }
            key.Close();
            return true;
        }

        /// <summary>
        /// Remove an item from Control Panel using just the GUID.
        /// </summary>
        /// <param name="guid">The GUID from a previously configured Control Panel item</param>
        public static void RemoveItem(string guid)
        {
            // Passing true makes each delete throw if the GUID key is missing, so removing an item
            // twice raises an exception. The CLSID tree is deleted first, so a failure on the
            // NameSpace key leaves the class entry already gone.
            using (RegistryKey clsid = Registry.ClassesRoot.OpenSubKey("CLSID", true))
                clsid.DeleteSubKeyTree(guid, true);
            using (RegistryKey nameSpace = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace", true))
                nameSpace.DeleteSubKey(guid, true);
        }
    }
}
