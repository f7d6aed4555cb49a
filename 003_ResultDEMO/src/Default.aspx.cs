/*
 * Shows the result of one transaction named by the TransID query-string value. Only on the first
 * load, not on postback, Page_Load reads the ID and asks the OBMENO_WebService proxy for that
 * transaction's result. It writes the encoded ID and result into two labels, or writes Error into
 * both when the ID is missing or the call returns a nonzero code. The proxy is created in the
 * constructor, which also wires Page_Load to the Load event. The constructor records each instance
 * in a static list of weak references that is compacted whenever it fills.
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
	public class _Default : System.Web.UI.Page
	{
		
		/// <summary>
		/// Backing field for the transaction-ID label, marked as reached through the lblTransID
		/// property below.
		/// </summary>
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblTransID")]
		private System.Web.UI.WebControls.Label _lblTransID;
		
		[System.Runtime.CompilerServices.AccessedThroughProperty("lblTransResult")]
		private System.Web.UI.WebControls.Label _lblTransResult;
		
		/// <summary>
		/// Service proxy, created once per page instance in the constructor and used only by
		/// Page_Load.
		/// </summary>
		private LauncherDEMO.NORVIRO.OBMENO_WebService WS;
		
		/// <summary>
		/// Weak references to every constructed page, so the list never keeps a finished page
		/// alive.
		/// </summary>
		private static System.Collections.Generic.List<WeakReference> __ENCList = new System.Collections.Generic.List<WeakReference>();
		public _Default()
		{
			// Page_Load is subscribed here, so it runs on every Load event of this instance.
			this.Load += new System.EventHandler(Page_Load);
			__ENCAddToList(this);
			WS = new LauncherDEMO.NORVIRO.OBMENO_WebService();
		}

        [System.Diagnostics.DebuggerNonUserCode()]
        private static void __ENCAddToList(object value) 
        {
            // Several pages can be constructed at once on different request threads, and all of
            // them share this static list.
            lock(__ENCList) 
            {
                // Dead entries are removed only when the list is full. For example, with capacity
                // 4 holding alive, dead, alive, dead, the two live entries move to slots 0 and 1,
                // slots 2 and 3 are removed, and capacity drops to 2. The Add below then grows the
                // list again.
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


		protected virtual System.Web.UI.WebControls.Label lblTransID
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return this._lblTransID;
			}
			// Synchronized makes the setter lock on the page instance while the control is
			// assigned.
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				this._lblTransID = value;
			}
		}
		
		protected virtual System.Web.UI.WebControls.Label lblTransResult
		{
			[System.Diagnostics.DebuggerNonUserCode()]
			get
			{
				return this._lblTransResult;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			[System.Diagnostics.DebuggerNonUserCode()]
			set
			{
				this._lblTransResult = value;
			}
		}


		protected void Page_Load(object sender, System.EventArgs e)
		{
			int Res;
			string transid;
			// Starts empty and is filled by the service through the ref argument.
			string TransResult = "";
			// Fixed terminal and site identifiers sent with every lookup.
			string sTermID = "0999999";
			string sSiteID = "0999999";
			// if this is not the first time the page is loaded
			if(this.Page.IsPostBack)
			{
			}
			else
			{
				// Null when the query string has no TransID key. The value comes straight from the
				// URL, so it is HTML-encoded before display.
				transid = Request.QueryString["TransID"];
				lblTransID.Text = HttpUtility.HtmlEncode(transid);
				lblTransResult.Text = "";
				if(transid != null)
				{
					// A return code of zero is treated as success. Any other code discards
					// TransResult and shows Error in both labels.
					Res = WS.OBMENO_Redirect_GetTransResult(sSiteID, sTermID, transid, ref TransResult);
					if(Res == 0)
					{
						lblTransID.Text = HttpUtility.HtmlEncode(transid);
						// The service's text is encoded as well before it reaches the page.
						lblTransResult.Text = HttpUtility.HtmlEncode(TransResult);
					}
					else
					{
						lblTransID.Text = "Error";
						lblTransResult.Text = "Error";
					}
				}
				else
				{
					lblTransID.Text = "Error";
					lblTransResult.Text = "Error";
				}
			}
		}
	}
	
}
