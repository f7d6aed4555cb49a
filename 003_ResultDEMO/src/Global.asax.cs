/*
 * Application class for the site. Every HttpApplication instance the runtime creates is recorded
 * in a static list of weak references. All application and session event handlers are present but
 * empty, so no start-up, per-request, authentication, error or shutdown logic runs here. The list
 * is compacted the same way as in the page and master page classes: dead references are dropped
 * only when the list has reached its capacity.
 */
using System;
using System.Collections.Generic;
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
using System.Runtime.Versioning;
using System.Web.Profile;
using System.Web.UI.WebControls;
using System.Web.UI.WebControls.WebParts;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.ApplicationServices;

namespace ResultDEMO
{
	public class Global_asax : System.Web.HttpApplication
	{
		
		/// <summary>
		/// Shared by all application instances. The references are weak, so each instance can still
		/// be collected.
		/// </summary>
		private static System.Collections.Generic.List<WeakReference> __ENCList = new System.Collections.Generic.List<WeakReference>();
		[System.Diagnostics.DebuggerNonUserCode()]
		public Global_asax() 
		{
			__ENCAddToList(this);
		}

        [System.Diagnostics.DebuggerNonUserCode()]
        private static void __ENCAddToList(object value) 
        {
            // Application instances may be built concurrently, so every read and write of the list
            // happens under this lock.
            lock(__ENCList) 
            {
                // When the list is full, live entries slide down in order, the tail is removed and
                // capacity is cut to the live count. If no entry is dead, nothing moves and the
                // Add simply grows the list.
                if (__ENCList.Count == __ENCList.Capacity) 
                {
                    int NewIndex = 0;
                    int stopValue = __ENCList.Count - 1;
                    int IndexCounter = 0;
                    while (IndexCounter <= stopValue) 
                    {
                        WeakReference Entry = __ENCList[IndexCounter];
                        if (Entry.IsAlive) 
                        {
                            if (IndexCounter != NewIndex) 
                            {
                                __ENCList[NewIndex] = __ENCList[IndexCounter];
                            }
                            NewIndex = (NewIndex + 1);
                        }
                        IndexCounter = (IndexCounter + 1);
                    }
                    __ENCList.RemoveRange(NewIndex, (__ENCList.Count - NewIndex));
                    __ENCList.Capacity = __ENCList.Count;
                }
                __ENCList.Add(new System.WeakReference(RuntimeHelpers.GetObjectValue(value)));
            }
        }


		/// <summary>
		/// The runtime binds these handlers by name, but each has an empty body and does nothing.
		/// </summary>
		public void Application_Start(Object sender, EventArgs e)
		{
		}

		public void Session_Start(Object sender, EventArgs e)
		{
		}

		public void Application_BeginRequest(Object sender, EventArgs e)
		{
		}

		public void Application_AuthenticateRequest(Object sender, EventArgs e)
		{
		}

		public void Application_Error(Object sender, EventArgs e)
		{
		}

		public void Session_End(Object sender, EventArgs e)
		{
		}

		public void Application_End(Object sender, EventArgs e)
		{
		}
		
	}
	
}
