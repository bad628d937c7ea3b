// Stand-in for the AnsurRegistryKey spelling of the registry roots (same values as
// CRegistryKey.ENUM_ROOT_KEY_TYPE, which OpenKey takes).
namespace DVUtils
{
    public enum AnsurRegistryKey
    {
        HKEY_CLASSES_ROOT = unchecked((int)0x80000000),
        HKEY_CURRENT_USER = unchecked((int)0x80000001),
        HKEY_LOCAL_MACHINE = unchecked((int)0x80000002),
        HKEY_USERS = unchecked((int)0x80000003),
    }
}
