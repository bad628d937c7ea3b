/*
 * Declares a COM interface made only of read-write properties on an unmanaged object: boolean
 * flags, two integer counters, a root test container and a template name. Each get and set is a
 * COM call, and nothing is stored on the managed side.
 */
namespace ansurCore
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("F88AAE43-A494-4836-ADED-EAC131D89731")]
    [TypeLibType((short) 0x10)]
    [ComImport]
    public interface IStepExe___v0
    {
        [DispId(0x68030004)]
        bool RepeatTest { [DispId(0x68030004)] get; [param: In] [DispId(0x68030004)] set; }
        [DispId(0x68030003)]
        int StepNumber { [DispId(0x68030003)] get; [param: In] [DispId(0x68030003)] set; }
        [DispId(0x68030002)]
        int NoOfSteps { [DispId(0x68030002)] get; [param: In] [DispId(0x68030002)] set; }
        [DispId(0x68030001)]
        bool IsTestStarted { [DispId(0x68030001)] get; [param: In] [DispId(0x68030001)] set; }
        [DispId(0x68030000)]
        bool IsTestStopped { [DispId(0x68030000)] get; [param: In] [DispId(0x68030000)] set; }
        [DispId(0x68030006)]
        AnsurTypeLib.ITestContainer Root { [DispId(0x68030006)] [return: MarshalAs(UnmanagedType.Interface)] get; [DispId(0x68030006)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        [DispId(0x68030005)]
        string TemplateName { [return: MarshalAs(UnmanagedType.BStr)] [DispId(0x68030005)] get; [DispId(0x68030005)] [param: In] [param: MarshalAs(UnmanagedType.BStr)] set; }
    }
}
