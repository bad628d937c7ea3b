// Stand-in for the host's type library (AnsurTypeLib): the test instruments of a test setup.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IMTIDataColl
{
}
