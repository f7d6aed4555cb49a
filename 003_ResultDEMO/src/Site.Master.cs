/*
 * Master page supplying two content placeholders, HeadContent and MainContent, that content pages
 * fill. The constructor subscribes an empty Page_Load to the Load event and records the instance
 * in a static list of weak references. That list is compacted, keeping live entries in order,
 * whenever it reaches capacity. The placeholder properties only get and set their backing fields,
 * and each setter locks on the instance.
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

namespace ResultDEMO
{
	public class Site : System.Web.UI.MasterPage
	{
		
		/// <summary>
		/// Assigned by the page framework through the HeadContent property named in the attribute.
		/// </summary>
		[System.Runtime.CompilerServices.AccessedThroughProperty("HeadContent")]
		private System.Web.UI.WebControls.ContentPlaceHolder _HeadContent;
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("MainContent")]
		private System.Web.UI.WebControls.ContentPlaceHolder _MainContent;
		
		/// <summary>
		/// One list for all Site instances. The entries are weak, so the list never extends a
		/// master page's lifetime.
		/// </summary>
		private static System.Collections.Generic.List<WeakReference> __ENCList = new System.Collections.Generic.List<WeakReference>();
		[System.Diagnostics.DebuggerNonUserCode()]
		public Site()
		{
			this.Load += new System.EventHandler(Page_Load);
			__ENCAddToList(this);
		}

        [System.Diagnostics.DebuggerNonUserCode()]
        private static void __ENCAddToList(object value) 
        {
            // Guards the static list when instances are constructed concurrently on different
            // request threads.
            lock(__ENCList) 
            {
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
                    // Capacity is shrunk to the live count, so the next Add grows the list, and
                    // the next compaction waits until that larger capacity is full.
                    __ENCList.Capacity = __ENCList.Count;
                }
                __ENCList.Add(new System.WeakReference(RuntimeHelpers.GetObjectValue(value)));
            }
        }


		protected virtual System.Web.UI.WebControls.ContentPlaceHolder HeadContent
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return this._HeadContent;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				this._HeadContent = value;
			}
		}
		
		protected virtual System.Web.UI.WebControls.ContentPlaceHolder MainContent
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return this._MainContent;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				this._MainContent = value;
			}
		}

		/// <summary>
		/// Nothing runs on load. The handler exists only because the constructor subscribes it.
		/// </summary>
		protected void Page_Load(object sender, System.EventArgs e)
		{
		}
	}
	
}
