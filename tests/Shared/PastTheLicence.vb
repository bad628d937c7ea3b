Imports System.IO
Imports Microsoft.Win32
Imports PlugInBO
Imports Xunit

' DataService is one shared object over shared files: its tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Past the licence check, as BasePlugInPresenter.Initialize goes on: the master file restored into
' the folder the registry names (a new temporary folder for each test).
Public MustInherit Class PastTheLicence

    Protected ReadOnly service As DataService = DataService.DataServiceObject

    Protected Sub New()
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Registry.CurrentUser.CreateSubKey("Software\Fluke\ansur\VTPlus").SetValue("Configuration", folder & "\ansur.ini")
        Assert.True(New Common.XmlParser().ValidateXml())
    End Sub

End Class
