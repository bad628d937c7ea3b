// Stand-in for the host's type library (AnsurTypeLib), the assembly the plug-in is built against;
// the host is not here. Written in IL, as a type library's interop assembly is, one file per type,
// and assembled by Mono's ilasm (AnsurTypeLib.csproj). IL lets each member take the shape both its
// callers and its implementers need: a property whose setter takes its value ByRef (as the host's
// string properties do), or whose own signature says object while its accessors take another type
// (".property instance object"), is used with property syntax from Visual Basic (which takes the
// accessors' type), while C# classes (013's coclasses, 002's bases) implement it through its
// get_/set_ methods. (A ByRef signature would do for C# too, but Visual Basic then assigns such a
// property through its getter.) Visual Basic can't implement either kind, so a property that Visual
// Basic classes implement stays plain.
.assembly extern mscorlib { .publickeytoken = (B7 7A 5C 56 19 34 E0 89) .ver 4:0:0:0 }
.assembly extern stdole { .publickeytoken = (B0 3F 5F 7F 11 D5 0A 3A) .ver 17:0:0:0 }
.assembly AnsurTypeLib { .ver 1:0:0:0 }
.module AnsurTypeLib.dll
