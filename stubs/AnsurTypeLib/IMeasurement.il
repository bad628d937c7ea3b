// Stand-in for the host's type library (AnsurTypeLib): a measurement of a result.
// Members are those the plug-in calls or implements.
.class interface public abstract auto ansi AnsurTypeLib.IMeasurement
{
}
