/*
 * Static access points for web code. The application, computer, user and log objects each come
 * from their own ThreadSafeObjectProvider and are created on first use. Request and Response are
 * read from the current HttpContext and are null outside a request. MyWebServices holds a lazily
 * created OBMENO_WebService proxy that can only be reset by assigning null. The file also defines
 * the resource manager accessor, the settings class whose one setting supplies the web service
 * address, and MySettingsProperty, which returns the single synchronized settings instance.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Configuration;
using System.Globalization;
using System.Reflection;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Xml.XPath;
using System.Diagnostics;
using System.Web;
using System.Web.Configuration;
using System.Web.UI;
using System.Web.UI.HtmlControls;
using System.Web.Security;
using System.Web.Services;
using System.Web.SessionState;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.ApplicationServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.Logging;

namespace ResultDEMO.My
{
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule(), HideModuleName()]
    sealed internal class MyWebExtension
    {
        #region " Application Factory "
        /// <summary>
        /// Each provider is static, so every caller in a given context shares the same instance of
        /// its type.
        /// </summary>
        static MyProject.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Devices.ServerComputer> s_Computer = new MyProject.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.Devices.ServerComputer>();
        static MyProject.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.WebUser> s_User = new MyProject.ThreadSafeObjectProvider<global::Microsoft.VisualBasic.ApplicationServices.WebUser>();
        static MyProject.ThreadSafeObjectProvider<AspLog> s_Log = new MyProject.ThreadSafeObjectProvider<AspLog>();
        static MyProject.ThreadSafeObjectProvider<MyApplication> s_Application = new MyProject.ThreadSafeObjectProvider<MyApplication>();
        #endregion
        #region "MyApplication extension"
        internal static MyApplication Application
        {
            get { return s_Application.GetInstance; }
        }
        #endregion
        #region "MyComputer extension"
        internal static global::Microsoft.VisualBasic.Devices.ServerComputer Computer
        {
            get { return s_Computer.GetInstance; }
        }
        #endregion
        #region "MyUser extension"
        internal static global::Microsoft.VisualBasic.ApplicationServices.WebUser User
        {
            get { return s_User.GetInstance; }
        }
        #endregion
        #region "My.Request"

        [HelpKeyword("My.Request")]
        internal static HttpRequest Request
        {
            [DebuggerHidden]
            get
            {
                // HttpContext.Current is null on threads that are not serving a request, so this
                // returns null there instead of throwing.
                HttpContext context = HttpContext.Current;
                return ((context == null) ? null : context.Request);
            }
        }
        #endregion
        #region "My.Response"

        [HelpKeyword("My.Response")]
        internal static HttpResponse Response
        {
            [DebuggerHidden]
            get
            {
                HttpContext context = HttpContext.Current;
                return ((context == null) ? null : context.Response);
            }
        }
        #endregion
        #region "MyLog extension"
        internal static AspLog Log
        {
            [DebuggerHidden()]
            get { return s_Log.GetInstance; }
        }
        #endregion
        #region "MyWebServices extension"

        [MyGroupCollection("System.Web.Services.Protocols.SoapHttpClientProtocol", "Create__Instance__", "Dispose__Instance__", "")]
        [EditorBrowsable(EditorBrowsableState.Never)]
        sealed internal class MyWebServices
        {
            #region "MyWebServices.OBMENO_WebService"

            /// <summary>
            /// Public backing field that the property below fills whenever it is null.
            /// </summary>
            public LauncherDEMO.NORVIRO.OBMENO_WebService m_OBMENO_WebService;

            public LauncherDEMO.NORVIRO.OBMENO_WebService OBMENO_WebService
            {
                [DebuggerNonUserCode()]
                get
                {
                    // The first read creates the proxy and stores it. Later reads return the same
                    // object until it is reset.
                    this.m_OBMENO_WebService = Create__Instance__<LauncherDEMO.NORVIRO.OBMENO_WebService>(this.m_OBMENO_WebService);
                    return this.m_OBMENO_WebService;
                }
                [DebuggerNonUserCode()]
                set
                {
                    // Assigning the current value, including null when the field is already null,
                    // does nothing.
                    if (object.ReferenceEquals(value, this.m_OBMENO_WebService))
                    {
                        return;
                    }
                    // Any other non-null value is rejected, so the property can only be cleared.
                    if (((value != null)))
                    {
                        throw new ArgumentException("Property can only be set to Nothing");
                    }
                    // Clearing drops the stored reference, and the next read creates a new proxy.
                    this.Dispose__Instance__(ref this.m_OBMENO_WebService);
                }
            }

            #endregion

            [DebuggerHidden()]
            private static T Create__Instance__<T>(T instance) where T: new()
            {
                if ((instance == null))
                {
                    return new T();
                }
                else
                {
                    return instance;
                }
            }

            [DebuggerHidden()]
            private void Dispose__Instance__<T>(ref T instance)
            {
                // Sets the caller's field to default(T), which is null for the proxy type.
                instance = default(T);
            }

            [DebuggerHidden()]
            [EditorBrowsable(EditorBrowsableState.Never)]
            public MyWebServices()
            {
            }

            [DebuggerHidden()]
            [EditorBrowsable(EditorBrowsableState.Never)]
            public override bool Equals(object o)
            {
                return base.Equals(o);
            }

            [DebuggerHidden()]
            [EditorBrowsable(EditorBrowsableState.Never)]
            public override int GetHashCode()
            {
                return base.GetHashCode();
            }

            [DebuggerHidden()]
            [EditorBrowsable(EditorBrowsableState.Never)]
            internal new Type GetType()
            {
                return typeof(MyWebServices);
            }

            [DebuggerHidden()]
            [EditorBrowsable(EditorBrowsableState.Never)]
            public override string ToString()
            {
                return base.ToString();
            }
        }

        [HelpKeyword("My.WebServices")]
        internal static MyWebServices WebServices
        {
            [DebuggerHidden()]
            get { return m_MyWebServicesObjectProvider.GetInstance; }
        }
        /// <summary>
        /// This is a static field initializer, so it runs before WebServices can be read, even
        /// though it is declared after it.
        /// </summary>
        static readonly MyProject.ThreadSafeObjectProvider<MyWebServices> m_MyWebServicesObjectProvider = new MyProject.ThreadSafeObjectProvider<MyWebServices>();

        #endregion
    }

    [EditorBrowsable(EditorBrowsableState.Never)]
    internal class MyApplication : global::Microsoft.VisualBasic.ApplicationServices.ApplicationBase
    {
        [DebuggerNonUserCode()]
        public MyApplication()
        {
        }
    }
}

namespace ResultDEMO.My.Resources
{
    [global::Microsoft.VisualBasic.HideModuleName(), global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), global::System.Diagnostics.DebuggerNonUserCodeAttribute(), global::Microsoft.VisualBasic.CompilerServices.StandardModule()]
    internal sealed class Resources
    {
        
        private static global::System.Resources.ResourceManager resourceMan;
        
        private static global::System.Globalization.CultureInfo resourceCulture;
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Resources.ResourceManager ResourceManager
        {
            get
            {
                // Built on first access for the ResultDEMO.Resources resource set in this
                // assembly, then reused.
                if (object.ReferenceEquals(resourceMan, null))
                {
                    global::System.Resources.ResourceManager temp = new global::System.Resources.ResourceManager("ResultDEMO.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
        internal static global::System.Globalization.CultureInfo Culture
        {
            get
            {
                return resourceCulture;
            }
            set
            {
                resourceCulture = value;
            }
        }
    }
}

namespace ResultDEMO.My
{
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "10.0.0.0"), global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    internal sealed class MySettings : global::System.Configuration.ApplicationSettingsBase
    {
        
        /// <summary>
        /// Synchronized returns a wrapper that locks around property access. This one wrapper is
        /// what Default returns.
        /// </summary>
        private static MySettings defaultInstance = ((MySettings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new MySettings())));
        
        [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        public MySettings()
        {
        }
        
        public static MySettings Default
        {
            get
            {
                return defaultInstance;
            }
        }
        
        /// <summary>
        /// Application-scoped, so the setting has only a getter. The default attribute supplies the
        /// service address when configuration gives no value, and SpecialSetting.WebServiceUrl
        /// marks it as a web service address.
        /// </summary>
        [global::System.Configuration.ApplicationScopedSettingAttribute(), global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("https://payments.example/wsdev2/obmeno_webservice.asmx")]
        [global::System.Configuration.SpecialSettingAttribute(global::System.Configuration.SpecialSetting.WebServiceUrl)]
        public string ResultDEMO_il_co_telnera_secure_OBMENO_WebService
        {
            get
            {
                // Looks the value up by its property name through the base indexer and casts it to
                // string.
                return ((string)(this["ResultDEMO_il_co_telnera_secure_OBMENO_WebService"]));
            }
        }
    }
}

namespace ResultDEMO.My
{
    
    [Microsoft.VisualBasic.CompilerServices.StandardModuleAttribute()]
    [global::System.Diagnostics.DebuggerNonUserCodeAttribute(), global::Microsoft.VisualBasic.HideModuleName()]
    internal sealed class MySettingsProperty
    {
        
        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")]
        internal static global::ResultDEMO.My.MySettings Settings
        {
            get
            {
                // Returns the same object on every call: the static defaultInstance wrapper.
                return global::ResultDEMO.My.MySettings.Default;
            }
        }
    }
}
