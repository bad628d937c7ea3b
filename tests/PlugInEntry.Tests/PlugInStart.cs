using System;
using System.Collections.ObjectModel;
using System.IO;
using System.Reflection;
using System.Runtime.InteropServices;
using AnsurPresenter;
using AnsurTypeLib;
using ExampleHost;
using Microsoft.VisualBasic;
using Xunit;

// The plug-in's statics (data service, master file, test count) are shared: one test at a time.
[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace PlugInEntry.Tests
{
    // The host's start of the plug-in, and what the plug-in answers once past the licence check.
    public class PlugInStart
    {
        private static readonly string Folder = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar);

        private static IPlugIn StartThroughTheHost()
        {
            HostRegistry.Write(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "Master"), Path.Combine(Folder, "VTPlus.mpc"), "English");
            return (IPlugIn)Interaction.CreateObject("PlugInEntry.BasePlugIn");
        }

        // Initialize refused; this builds what BasePlugInPresenter.Initialize builds after the
        // check, hands it to the plug-in and reads the master file as Initialize's worker does.
        private static BasePlugIn StartBehindTheLicence()
        {
            BasePlugIn plugIn = (BasePlugIn)StartThroughTheHost();
            Assert.Throws<COMException>(() => plugIn.Initialize(new HostProgress()));
            SetupPresenter setup = new SetupPresenter();
            setup.Initialize();
            PlugInBO.DataService service = PlugInBO.DataService.DataServiceObject;
            service.LoadXml(setup.FileName);
            Collection<ITestElement> elements = new Collection<ITestElement>();
            for (int index = 0; index < service.GetTestCount; index++) elements.Add(new TestElementPresenter());
            BasePlugInPresenter presenter = new BasePlugInPresenter();
            presenter.SetupObject = setup;
            presenter.TestContainer = service.ReadConfigFile(elements);
            typeof(BasePlugIn).GetField("_plugInPresenterObject", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(plugIn, presenter);
            typeof(BasePlugIn).GetMethod("BackgroundWorker1_DoWork", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(plugIn, new object[] { null, null });
            return plugIn;
        }

        [Fact]
        public void StartRefusesWithoutALicence()
        {
            IPlugIn plugIn = StartThroughTheHost();
            Assert.Equal("PlugInEntry.BasePlugIn", plugIn.GetType().FullName);
            Assert.Throws<COMException>(() => plugIn.Initialize(new HostProgress()));
            // The refusal drops the presenter: there are no tests to list.
            Assert.Throws<NullReferenceException>(() => plugIn.Tests);
        }

        [Fact]
        public void CreateTestGivesEachTestAsAFreshCloneWithTheMasterFilesDefaults()
        {
            BasePlugIn plugIn = StartBehindTheLicence();
            foreach (int id in new[] { 1000, 2000, 3000 })
            {
                ITestElement test = plugIn.CreateTest(id);
                // A clone's setup view is built on a thread of its own, and views are drawn one
                // at a time: wait for it as ConfigPresenter.CreateDialog does.
                while (!ConfigPresenter.IsCustomSetupInitializeFinished) System.Threading.Thread.Sleep(5);
                Assert.Equal(id, test.TestID);
                Assert.NotSame(plugIn.Tests.FindElement(id), test);
                ConfigPresenter configuration = (ConfigPresenter)test.Configuration;
                Assert.NotNull(configuration.PreferenceObject);
                if (id == 1000) Assert.Equal(60, configuration.FullBreathObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue);
                if (id == 2000) Assert.Equal(60, configuration.LeakTestObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue);
                if (id == 3000) Assert.Equal(60, configuration.ContinuousFlowTestObject.TestSettings.ExecutionTime.TestDuration.TestDurationValue);
            }
            Assert.Null(plugIn.CreateTest(4000));
        }

        [Fact]
        public void IconsComeInTheirSizesAndThePlugInsOwnNeedsALicence()
        {
            BasePlugIn plugIn = StartBehindTheLicence();
            foreach (int id in new[] { 1000, 2000, 3000, 5 })
            {
                Assert.Equal(16, PixelWidth(plugIn.get_Icon(id, EImageSize.IMAGE_SIZE_16, default(EImageColors))));
                Assert.Equal(32, PixelWidth(plugIn.get_Icon(id, EImageSize.IMAGE_SIZE_32, default(EImageColors))));
                Assert.Equal(32, PixelWidth(plugIn.get_Icon(id, EImageSize.IMAGE_SIZE_48, default(EImageColors))));
            }
            Assert.Null(plugIn.get_Icon(0, EImageSize.IMAGE_SIZE_16, default(EImageColors)));
        }

        private static int PixelWidth(stdole.StdPicture picture)
        {
            return ((Microsoft.VisualBasic.Compatibility.VB6.ImagePicture)picture).Image.Width;
        }
    }
}
