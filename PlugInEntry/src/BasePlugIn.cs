/*
 * Implements the host's plug-in contract. Initialize builds the XML parser and presenter, then
 * starts a background worker that reads preference and per-test default data from XML; after those
 * reads it starts two threads that publish device settings and graph values into static members of
 * TestElementPresenter. Setup and CreateTest poll the IsBGWorkerFinished flag until the worker has
 * filled the preference and test objects, then pass that data to the setup presenter or to a
 * cloned test element's configuration and limits presenters. Name, ControlPanel, Tests and Flags
 * read from the presenter created in Initialize, so Initialize must run before them. get_Icon maps
 * a test id and image size to a resource image converted to a COM picture, and errors are logged
 * through LogError.
 */
using System;
using System.Linq;
using System.Text;

using AnsurTypeLib;
using ansurCore;

using AnsurPresenter;
using Common;
using System.Windows.Forms;
using DTO = PlugInDTO;

namespace PlugInEntry
{
    /// <summary>
    /// A LinkDemand for unrestricted environment permission makes the immediate caller of this
    /// class hold that permission when it is linked.
    /// </summary>
    [System.Security.Permissions.EnvironmentPermissionAttribute(System.Security.Permissions.SecurityAction.LinkDemand, Unrestricted = true)]
    public class BasePlugIn
        :IPlugIn, IDisposable
    {
        /// <summary>
        /// Created in Initialize and set back to null when loading fails; most members reach it
        /// through the BasePlugInPresenter property.
        /// </summary>
        BasePlugInPresenter _plugInPresenterObject;
        /// <summary>
        /// Reassigned on every CreateTest call, so it holds the configuration presenter of the most
        /// recently created test.
        /// </summary>
        ConfigPresenter _configPresenterObject;
        LimitPresenter _limitPresenterObject;
        XmlParser _xmlParserObject;
        /// <summary>
        /// Filled by the background worker; Setup copies it into the setup presenter, and
        /// CreateTest falls back to it when the setup presenter has no usable preference data.
        /// </summary>
        DTO.Preference _xmlPreference;
        /// <summary>
        /// Set after the first Dispose so later calls skip disposing the worker again.
        /// </summary>
        private bool _disposedValue = false; // To detect redundant calls
        private bool bFlag;
        /// <summary>
        /// Reset to false in Initialize and set to true by the worker only after all four XML
        /// reads; Setup and CreateTest poll it every 5 ms.
        /// </summary>
        private bool IsBGWorkerFinished
        {
            get { return bFlag; }
            set { bFlag = value; }
        }
        /// <summary>
        /// Holds the last picture handed out by get_Icon.
        /// </summary>
        private stdole.StdPicture _standardPicture;
        /// <summary>
        /// Loaded by the worker; CreateTest passes it as the default data when the requested test
        /// id matches.
        /// </summary>
        private DTO.FullBreathParameterTest _fullBreathTestObj;
        private DTO.LeakTest _leakTestObj;
        private DTO.ContinuousFlowTest _continuousFlowTestObj;
        /// <summary>
        /// Filled by a thread started from the worker and also published to
        /// TestElementPresenter.DeviceSettingsData.
        /// </summary>
        private DTO.DeviceSettings _xmlDeviceSettings;
        private DTO.GraphValues _xmlGraphValues;


        /// <summary>
        /// Its DoWork handler is attached in Initialize, and Dispose(true) disposes it.
        /// </summary>
        internal System.ComponentModel.BackgroundWorker BackgroundWorker1 = new System.ComponentModel.BackgroundWorker();
        /// <summary>
        /// Incremented before the null check in CreateTest, so lookups that fail are counted as
        /// well.
        /// </summary>
        int testCount;

        public BasePlugInPresenter BasePlugInPresenter
        {
            get { return _plugInPresenterObject; }
        }  

        #region "IPlugIn Members"

        /// <summary>
        /// Reads and writes the same SetupObject that Setup returns, but without copying the XML
        /// preference into it.
        /// </summary>
        public ISetup ControlPanel
        {
            get 
            {
                return BasePlugInPresenter.SetupObject;
            }
            set
            {
                BasePlugInPresenter.SetupObject = value;
            }
        }

        public int Flags
        {
            get { return Convert.ToInt32(BasePlugInPresenter.PlugInTag); }
        }

        /// <summary>
        /// The unique ID of the Plug-In
        /// </summary>
        public string ID
        {
            // The same fixed string is also passed as the error source in Initialize's COM error
            // path.
            get { return "VTPlus"; }
        }

        public string Name
        {
            get
            {
                // With a demo license the suffix is appended, so a PlugInName of "X" is reported
                // as "X (DEMO)".
                if (_plugInPresenterObject.LicenseStatus == EAnsurLicenseStatus.ANSUR_LICENSE_USER_DEMO)
                {
                    return _plugInPresenterObject.PlugInName + " (DEMO)";
                }
                return _plugInPresenterObject.PlugInName;
            }
        }

        public IMenu PlugInMenu
        {
            get;
            set;
        }

        public ISetup Setup
        {
            get 
            {
                // The worker first stores a fresh empty Preference and then replaces it with the
                // parsed one, so a non-null preference whose UnitSettings is still null may mean
                // the read is in progress; the loop waits for the worker before copying. If the
                // preference field is still null, nothing is copied.
                if (BasePlugInPresenter.SetupObject != null)
                {
                    // The cast requires SetupObject to be a SetupPresenter and throws
                    // InvalidCastException otherwise.
                    SetupPresenter _setupPresenterObject = (SetupPresenter)BasePlugInPresenter.SetupObject;
                    if ( _xmlPreference != null)
                    {
                        if (_xmlPreference.UnitSettings == null)
                        {
                            while (IsBGWorkerFinished == false)
                            {
                                System.Threading.Thread.Sleep(5);
                            }
                        }
                        _setupPresenterObject.PreferenceData = _xmlPreference;
                    }
                }
                return BasePlugInPresenter.SetupObject;
            }
        }

        public ITestContainer Tests
        {
            get { return BasePlugInPresenter.TestContainer; }
        }

        /// <summary>
        /// Retrieves the version of the Plug-In
        /// </summary>
        public string Version
        {
            get { 
                string executablePath = System.Reflection.Assembly.GetExecutingAssembly().Location;
                if (executablePath != null)
                {
                    int _major = System.Diagnostics.FileVersionInfo.GetVersionInfo(executablePath).FileMajorPart;
                    int _minor = System.Diagnostics.FileVersionInfo.GetVersionInfo(executablePath).FileMinorPart;
                    int _fileBuildPart = System.Diagnostics.FileVersionInfo.GetVersionInfo(executablePath).FileBuildPart;
                    return _major + "." + _minor + "." + _fileBuildPart;
                }
                else
                {
                    return Application.ProductVersion;
                }
            }
        }

        public IConfigData CreateDUTData()
        {
            return null;
        }

        /// <summary>
        /// This function creates a new measurement object
        /// </summary>
        public ITestElement CreateTest(int testId)
        {
             try
            {
                object _object = null;

                // The container's element acts as the template; a null result throws
                // GasFlowAnalyzerException, which the first catch logs before ending the thread.
                ITestElement _completeElement = BasePlugInPresenter.TestContainer.FindElement(testId);
                testCount += 1;
                if (_completeElement == null)
                {
                    throw new GasFlowAnalyzerException("Exception during cloning the test element.");
                }
                
                // Clone the current test element
                
                ITestElement _testElementObject = _completeElement.Clone();
                // Defaults are loaded into the clone's configuration rather than the template's; a
                // Configuration that is not a ConfigPresenter throws InvalidCastException, which
                // none of the catches below handle.
                _configPresenterObject = (ConfigPresenter)_testElementObject.Configuration;

                // Waits for the worker so the test objects chosen below hold parsed data rather
                // than empty or null objects.
                while (IsBGWorkerFinished == false)
                    System.Threading.Thread.Sleep(5);

                // The test id picks the matching default object; any other id leaves _object null,
                // and that null is still passed to LoadDefaultSetting.
                if (_completeElement.TestID == PlugInConstants.FullBreadthParameterTestId)
                {
                    _object = _fullBreathTestObj;
                }
                else if (_completeElement.TestID == PlugInConstants.LeakTestId)
                {
                    _object = _leakTestObj;
                }
                else if (_completeElement.TestID == PlugInConstants.ContinuosFlowTestId)
                {
                    _object = _continuousFlowTestObj;
                }

                // The setup presenter's PreferenceData is used only when it and its UnitSettings
                // are both non-null; every other case, including a missing setup object, uses the
                // XML preference read by the worker.
                if (_configPresenterObject != null)
                {
                    if (BasePlugInPresenter.SetupObject != null)
                    {
                        SetupPresenter _presenterSetupObject = (SetupPresenter)BasePlugInPresenter.SetupObject;

                        if (_presenterSetupObject.PreferenceData != null)
                        {
                            if (_presenterSetupObject.PreferenceData.UnitSettings != null)
                            {
                                _configPresenterObject.LoadDefaultSetting(_presenterSetupObject.PreferenceData, _object);
                            }
                            else
                            {
                                _configPresenterObject.LoadDefaultSetting(_xmlPreference, _object);
                            }
                        }
                        else
                        {
                            _configPresenterObject.LoadDefaultSetting(_xmlPreference, _object);
                        }
                    }
                    else
                    {
                        _configPresenterObject.LoadDefaultSetting(_xmlPreference, _object);
                    }
                }

                // Limits are loaded from the configuration presenter filled just above, so the
                // configuration step must come first; each of the three known test ids makes the
                // same call, and other ids get no limit defaults.
                _limitPresenterObject = (LimitPresenter)_testElementObject.Limits;
                if (_limitPresenterObject != null)
                {
                    if (_completeElement.TestID == PlugInConstants.FullBreadthParameterTestId)
                    {
                        _limitPresenterObject.LoadDefaultSetting(_configPresenterObject);
                    }
                    if (_completeElement.TestID == PlugInConstants.LeakTestId)
                    {
                        _limitPresenterObject.LoadDefaultSetting(_configPresenterObject);
                    }
                    if (_completeElement.TestID == PlugInConstants.ContinuosFlowTestId)
                    {
                        _limitPresenterObject.LoadDefaultSetting(_configPresenterObject);
                    }
                }

                // Static counter shared by all instances and reset to zero in Initialize.
                TestElementPresenter.totalTestCount += 1;

                return _testElementObject;
            }
            catch (GasFlowAnalyzerException _exceptionNotSupported)
            {
                LogError("Exception during cloning the test element.", _exceptionNotSupported.StackTrace, EnumMessageType.MessageError);
                Application.ExitThread();
                return null;
            }
            catch (NullReferenceException _nullReferenceException)
            {
                // Unlike the other two handlers, a null reference only logs and returns null
                // without ending the thread.
                LogError("Exception during cloning the test element.", _nullReferenceException.StackTrace, EnumMessageType.MessageError);
                return null;
            }
            catch (System.Runtime.InteropServices.COMException _comException)
            {
                LogError("Exception during cloning the test element.", _comException.StackTrace, EnumMessageType.MessageError);
                Application.ExitThread();
                return null;
            }
        }

        public void Initialize(IProgress progressObject)
        {
            try
            {
                // New threads in this AppDomain get a Windows principal as
                // Thread.CurrentPrincipal, including the threads started below.
                AppDomain.CurrentDomain.SetPrincipalPolicy(System.Security.Principal.PrincipalPolicy.WindowsPrincipal);

                // Logging is configured on its own thread, concurrently with the rest of
                // Initialize, so log calls made before it finishes use whatever settings LogClass
                // already has.
                new System.Threading.Thread(LoadLogInfo).Start();
                
                TestElementPresenter.totalTestCount = 0;
                _xmlParserObject = new XmlParser();
                // If validation throws GasFlowAnalyzerException, the first catch clears the
                // presenter, logs and exits the thread.
                _xmlParserObject.ValidateXml();
                
                _plugInPresenterObject = new BasePlugInPresenter();
                _plugInPresenterObject.Initialize();

                // All completion flags are cleared before the worker starts, so any waiter blocks
                // until the fresh data from this run is loaded.
                IsBGWorkerFinished = false;
                TestElementPresenter.IsDeviceSettingsFinished = false;
                TestElementPresenter.IsGraphValuesFinished = false;
                ConfigPresenter.IsCustomSetupInitializeFinished = false;
                
                // The worker runs BackgroundWorker1_DoWork on a pool thread, and Initialize
                // returns without waiting for it.
                BackgroundWorker1.DoWork += new System.ComponentModel.DoWorkEventHandler(BackgroundWorker1_DoWork);
                BackgroundWorker1.RunWorkerAsync();

            }
            catch (GasFlowAnalyzerException _exceptionNotSupported)
            {
                _plugInPresenterObject = null;
                LogError("Exception during loading the Plug-In.", _exceptionNotSupported.StackTrace, EnumMessageType.MessageError);
                Application.ExitThread();
            }
            catch (ObjectDisposedException _objectDisposedException)
            {
                LogError("Exception during loading the Plug-In.", _objectDisposedException.StackTrace, EnumMessageType.MessageError);
                Application.ExitThread();
            }
            catch (System.Runtime.InteropServices.COMException _comException)
            {
                _plugInPresenterObject = null;
                // On a COM failure the error is raised to the host through GErrorClass with the
                // plug-in id as source, then the worker is disposed and the thread ends.
                GError _gErrorObject = new GErrorClass();
                string _stringLoc = "ansurcore.merror";
                object _optionalArgument = new object();
                _gErrorObject.RaiseError("VTPlus", 0, ref _stringLoc, __MIDL___MIDL_itf_Ansur_TypeLib_0118_0001.ERROR_KIND_CUSTOM, ref _optionalArgument, ref _optionalArgument, ref _optionalArgument, ref _optionalArgument, ref _optionalArgument);
                LogError("Exception during loading the Plug-In.", _comException.StackTrace, EnumMessageType.MessageError);
                Dispose();
                Application.ExitThread();
            }
        }

        private void LoadLogInfo()
        {
            DTO.logInfo _xmlLogInfo = new DTO.logInfo();
            // ReadFromXml takes an empty instance and returns the parsed object; a null result
            // leaves logging unconfigured.
            _xmlLogInfo = (DTO.logInfo)XmlParser.ReadFromXml("/DeviceCommunication/logInfo", _xmlLogInfo);

            if (_xmlLogInfo != null)
            {
                LogClass.LogRequired(Convert.ToBoolean(_xmlLogInfo.logRequired));
                LogClass.LogFileName(_xmlLogInfo.fileName);
                // File size is converted with Convert.ToInt32, while backup size is cast directly
                // to int.
                LogClass.ConfigureLogger(Convert.ToInt32(_xmlLogInfo.fileSize), (int)_xmlLogInfo.backupSize);
            }
        }

        /// <summary>
        /// Runs on its own thread started by the worker; the data is assigned before
        /// IsDeviceSettingsFinished is set to true.
        /// </summary>
        private void GetDeviceSettings()
        {
            _xmlDeviceSettings = new DTO.DeviceSettings();
            _xmlDeviceSettings = (DTO.DeviceSettings)XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/DeviceSettings", _xmlDeviceSettings);
            TestElementPresenter.DeviceSettingsData = _xmlDeviceSettings;
            TestElementPresenter.IsDeviceSettingsFinished = true;
        }

        /// <summary>
        /// Follows the same pattern for graph values: data first, then IsGraphValuesFinished.
        /// </summary>
        private void GetGraphValues()
        {
            _xmlGraphValues = new DTO.GraphValues();
            _xmlGraphValues = (DTO.GraphValues)XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/GraphValues", _xmlGraphValues);
            TestElementPresenter.GraphValuesData = _xmlGraphValues;
            TestElementPresenter.IsGraphValuesFinished = true;
        }

        private void BackgroundWorker1_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            // Each read first stores a new empty object, which is passed to ReadFromXml and then
            // replaced by its result; Setup depends on this order when it checks UnitSettings.
            _xmlPreference = new DTO.Preference();
            _xmlPreference = (DTO.Preference)XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/Preference", _xmlPreference);
            _fullBreathTestObj = new DTO.FullBreathParameterTest();
            _fullBreathTestObj = (DTO.FullBreathParameterTest)XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestElements/FullBreathParameterTest", _fullBreathTestObj);
            _leakTestObj = new DTO.LeakTest();
            _leakTestObj = (DTO.LeakTest)XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestElements/LeakTest", _leakTestObj);
            _continuousFlowTestObj = new DTO.ContinuousFlowTest();
            _continuousFlowTestObj = (DTO.ContinuousFlowTest)XmlParser.ReadFromXml("/DeviceCommunication/Devices/Device/TestElements/ContinuousFlowTest", _continuousFlowTestObj);
            // Set only after all four reads, so CreateTest and Setup see complete preference and
            // test data.
            IsBGWorkerFinished = true;

            // These two loads begin only after the flag above is set, and they finish
            // independently; their completion is tracked by the TestElementPresenter flags.
            new System.Threading.Thread(GetDeviceSettings).Start();
            new System.Threading.Thread(GetGraphValues).Start();
        }

        public stdole.StdPicture get_Icon(int testId, AnsurTypeLib.EImageSize imageSize, AnsurTypeLib.EImageColors imageColor)
        {
            try
            {
                // A null presenter means Initialize failed or has not run, and the application is
                // exited instead of returning an icon.
                if (_plugInPresenterObject == null)
                {
                    Application.Exit();
                    return null;
                }

                if (testId == 0)
                {
                    // For testId 0 with no license at all, the application exits instead of
                    // returning an icon.
                    if (_plugInPresenterObject.LicenseStatus == EAnsurLicenseStatus.ANSUR_LICENSE_NONE)
                    {
                        Application.Exit();
                        return null;
                    }
                }

                string _nameOfIconFile;
                // Sizes 16 and 32 pick a per-test resource name, with unknown ids falling back to
                // the device image of that size; for example LeakTestId at IMAGE_SIZE_32 gives
                // "TE_LT2". Size 48 always uses "Device_32", and any other size throws, which is
                // then logged below.
                switch (imageSize)
                {
                    case EImageSize.IMAGE_SIZE_16:
                        switch (testId)
                        {
                            case PlugInConstants.FullBreadthParameterTestId:
                                _nameOfIconFile = "TE_FB1";
                                break;
                            case PlugInConstants.LeakTestId:
                                _nameOfIconFile = "TE_LT1";
                                break;
                            case PlugInConstants.ContinuosFlowTestId:
                                _nameOfIconFile = "TE_CF1";
                                break;
                            default:
                                _nameOfIconFile = "Device_16";
                                break;
                        }
                        break;
                    case EImageSize.IMAGE_SIZE_32:
                        switch (testId)
                        {
                            case PlugInConstants.FullBreadthParameterTestId:
                                _nameOfIconFile = "TE_FB2";
                                break;
                            case PlugInConstants.LeakTestId:
                                _nameOfIconFile = "TE_LT2";
                                break;
                            case PlugInConstants.ContinuosFlowTestId:
                                _nameOfIconFile = "TE_CF2";
                                break;
                            default:
                                _nameOfIconFile = "Device_32";
                                break;
                        }
                        break;
                    case EImageSize.IMAGE_SIZE_48:
                        _nameOfIconFile = "Device_32";
                        break;
                    default:
                        throw new GasFlowAnalyzerException("Exception during loading the icons of the Plug-In.");
                }

                if (!string.IsNullOrEmpty(_nameOfIconFile))
                {
                    // The resource is loaded by name and converted through the VB6 compatibility
                    // helper to an IPictureDisp, which is then cast to StdPicture.
                    System.Drawing.Image _managedImage = (System.Drawing.Image)Properties.Resources.ResourceManager.GetObject(_nameOfIconFile);
                    _standardPicture = (stdole.StdPicture)Microsoft.VisualBasic.Compatibility.VB6.Support.ImageToIPictureDisp(_managedImage);
                    return _standardPicture;
                }
                return null;
            }
            catch (GasFlowAnalyzerException _exceptionNotSupported)
            {
                LogError("Exception during loading the icons of the Plug-In.", _exceptionNotSupported.StackTrace, EnumMessageType.MessageError);
                Application.ExitThread();
                return null;
            }
            catch (System.Runtime.InteropServices.COMException _comException)
            {
                LogError("Exception during loading the icons of the Plug-In.", _comException.StackTrace, EnumMessageType.MessageError);
                Application.ExitThread();
                return null;
            }
        }
        #endregion

        #region IDisposable Support

        private void LogError(string text, string exception, EnumMessageType messageType)
        {
            try
            {
                // The text and the stack trace are joined with no separator between them.
                StringBuilder _stringBuilderObject = new StringBuilder();
                _stringBuilderObject.Append(text);
                _stringBuilderObject.Append(exception);
                LogClass.LogMessages(this, _stringBuilderObject.ToString(), messageType);
            }
            catch (Exception _exception)
            {
                // A logging failure is traced and rethrown, so when LogError runs inside a catch
                // block the new exception goes to that method's caller.
                System.Diagnostics.Trace.WriteLine("Exception when writing to log file." + _exception.StackTrace);
                throw;
            }
        }
        // This code added to correctly implement the disposable pattern.
        public void Dispose()
        {
            // GC.SuppressFinalize follows Dispose(true) so that finalization of this object is
            // skipped after an explicit dispose.
            Dispose(true);
            GC.SuppressFinalize(this);
        }

        // IDisposable
        protected void Dispose(bool disposing)
        {
            // Only the background worker is disposed here; the flag is set on every call, so
            // repeated calls do nothing further.
            if (!_disposedValue)
            {
                if (disposing)
                {
                    BackgroundWorker1.Dispose();
                }
            }
            _disposedValue = true;
        }
        #endregion
    }
}
