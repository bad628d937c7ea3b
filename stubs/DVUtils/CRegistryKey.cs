// Stand-in for the utility library's CRegistryKey coclass interface: one registry key, its values
// numbered from 1. `New CRegistryKey` makes the managed CRegistryKeyClass (no COM here).
using System.Runtime.InteropServices;

namespace DVUtils
{
    [ComImport, Guid("E1C2B3DF-3EE9-48F0-9145-8A13FDFB483D"), CoClass(typeof(CRegistryKeyClass))]
    public interface CRegistryKey
    {
        void OpenKey(ENUM_ROOT_KEY_TYPE root, string path);
        int ItemCount { get; }
        string ItemName(int index);
        object this[string name] { get; set; }

        public enum ENUM_ROOT_KEY_TYPE
        {
            HKEY_CLASSES_ROOT = unchecked((int)0x80000000),
            HKEY_CURRENT_USER = unchecked((int)0x80000001),
            HKEY_LOCAL_MACHINE = unchecked((int)0x80000002),
            HKEY_USERS = unchecked((int)0x80000003),
        }
    }
}
