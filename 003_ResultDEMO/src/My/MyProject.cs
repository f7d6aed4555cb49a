/*
 * ThreadSafeObjectProvider<T> hands out one lazily created T per context. GetInstance reads the
 * value held by its ContextValue<T>. When that value is null, it creates a T with the
 * parameterless constructor required by the new() constraint and stores it, so later reads in the
 * same context get the same object. MyWebExtension keeps its application, computer, user, log and
 * web-service objects in these providers.
 */
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Xml.XPath;
using System.Diagnostics;
using System.Runtime.InteropServices;
using System.Runtime.Versioning;
using Microsoft.VisualBasic;

namespace ResultDEMO.My
{
    [global::Microsoft.VisualBasic.CompilerServices.StandardModule(), HideModuleName(), GeneratedCode("MyTemplate", "10.0.0.0")]
    internal sealed class MyProject
    {
        [System.ComponentModel.EditorBrowsable(EditorBrowsableState.Never), ComVisible(false)]
        internal sealed class ThreadSafeObjectProvider<T> where T: new()
        {
            /// <summary>
            /// Holds the per-context instance. Each provider has its own ContextValue.
            /// </summary>
            readonly global::Microsoft.VisualBasic.MyServices.Internal.ContextValue<T> m_Context = new global::Microsoft.VisualBasic.MyServices.Internal.ContextValue<T>();
            internal T GetInstance
            {
                [DebuggerHidden()]
                get
                {
                    T Instance = m_Context.Value;
                    // Null means nothing has been created yet in this context. Value types never
                    // compare equal to null, so for them the stored value is returned as is.
                    if ((Instance == null))
                    {
                        Instance = System.Activator.CreateInstance<T>();
                        m_Context.Value = Instance;
                    }
                    return Instance;
                }
            }

            [DebuggerHidden(), EditorBrowsable(EditorBrowsableState.Never)]
            public ThreadSafeObjectProvider()
            {
            }
        }
    }
}
