// Stand-in for the utility library's registry key object, over Microsoft.Win32.Registry (which
// Mono keeps in files). OpenKey creates the key when it is missing.
using Microsoft.Win32;

namespace DVUtils
{
    public class CRegistryKeyClass : CRegistryKey
    {
        private RegistryKey key;

        public void OpenKey(CRegistryKey.ENUM_ROOT_KEY_TYPE root, string path)
        {
            RegistryKey baseKey;
            switch (root)
            {
                case CRegistryKey.ENUM_ROOT_KEY_TYPE.HKEY_CLASSES_ROOT: baseKey = Registry.ClassesRoot; break;
                case CRegistryKey.ENUM_ROOT_KEY_TYPE.HKEY_CURRENT_USER: baseKey = Registry.CurrentUser; break;
                case CRegistryKey.ENUM_ROOT_KEY_TYPE.HKEY_USERS: baseKey = Registry.Users; break;
                default: baseKey = Registry.LocalMachine; break;
            }
            key?.Close();
            key = baseKey.CreateSubKey(path);
        }

        public int ItemCount => key.ValueCount;

        public string ItemName(int index) => key.GetValueNames()[index - 1];

        public object this[string name]
        {
            get => key.GetValue(name);
            set => key.SetValue(name, value);
        }
    }
}
