// Stand-in for the host's type library (AnsurTypeLib), the assembly the plug-in is built against.
// It is written in IL, as a type library's interop assembly is, so that each member has the
// shape its callers and implementers need: a property whose setter takes its value ByRef, or
// whose signature is marked ByRef (the ".property ... &" lines), is used as a property from
// Visual Basic while C# classes (013's coclasses, 002's bases) implement its get_/set_ methods.
.assembly extern mscorlib { .publickeytoken = (B7 7A 5C 56 19 34 E0 89) .ver 4:0:0:0 }
.assembly extern stdole { .publickeytoken = (B0 3F 5F 7F 11 D5 0A 3A) .ver 17:0:0:0 }
.assembly AnsurTypeLib { .ver 1:0:0:0 }
.module AnsurTypeLib.dll
