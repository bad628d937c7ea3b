/*
 * An abstract ISetup base with no state; subclasses implement dialog creation, loading and saving
 * under a given registry key, and the settings string.
 */
using AnsurTypeLib;

namespace AnsurWrapper
{
    public abstract class Setup : ISetup
    {
        public abstract IDialog CreateDialog();

        public abstract bool HasDialog { get; }

        public abstract void RegLoad(int hKey, ref string sRegKey);

        public abstract void RegSave(int hKey, ref string sRegKey);

        public abstract string get_Settings();

        public abstract void set_Settings(ref string commentString);
    }
}
