/*
 * Defines the HttpApplication class; ASP.NET wires its application, session and request events to
 * the methods by their Application_ and Session_ names. Every handler body here is empty, so those
 * events run no custom code. The constructor only builds the designer component container.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.SessionState;

namespace BelraVan
{
        public class Global : System.Web.HttpApplication
        {
                private System.ComponentModel.IContainer components;

                public Global()
                        {
                                InitializeComponent();
                        }

                [System.Diagnostics.DebuggerStepThrough()]
                private void InitializeComponent()
                        {
                                components = new System.ComponentModel.Container();
                        }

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

                /// <summary>
                /// Empty, so unhandled errors fall through to ASP.NET's default error handling.
                /// </summary>
                public void Application_Error(Object sender, EventArgs e)
                        {

                        }

                /// <summary>
                /// ASP.NET raises Session_End only when session state is kept in process; with
                /// other session modes this handler never runs.
                /// </summary>
                public void Session_End(Object sender, EventArgs e)
                        {

                        }

                public void Application_End(Object sender, EventArgs e)
                        {

                        }
        }
}
