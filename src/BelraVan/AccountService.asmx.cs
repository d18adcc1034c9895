/*
 * Exposes an ASP.NET XML web service with one web method. The method takes a MoneyTransfer
 * message, waits a random few seconds, and replies with a text naming the amount; no account is
 * read or changed. The constructor creates the designer container, and Dispose releases it.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.Services;

namespace BelraVan
{
        [WebService(Namespace = "http://tempuri.org/LantaToen/AccountService")]
        public class AccountService : System.Web.Services.WebService
    {
                /// <summary>
                /// Designer container, created by InitializeComponent and disposed in Dispose when
                /// disposing is true.
                /// </summary>
                private System.ComponentModel.IContainer components;

                public AccountService()
                        {
                                //CODEGEN: Dette kald er påkrævet af ASP.NET Web Services Designeren
                                InitializeComponent();
                        }

                [System.Diagnostics.DebuggerStepThrough()]
                private void InitializeComponent()
                        {
                                components = new System.ComponentModel.Container();
                        }

                protected override void Dispose(bool disposing)
                        {
                                //CODEGEN: Denne procedure er påkrævet af ASP.NET Web Services Designeren
                                //Der må ikke foretages ændringer i denne med kodeeditoren.
                                if (disposing)
                                        if (components != null) components.Dispose();
                                base.Dispose(disposing);
                        }

                [WebMethod]
                public string TransferMoney(MoneyTransfer transfer)
                {
                    Random rnd = new Random();
                    // Blocks the request thread for a random delay; Next's upper bound is
                    // exclusive, so the wait is 3000 to 9999 milliseconds.
                    System.Threading.Thread.Sleep(rnd.Next(3000, 10000));
                    // Only Amount is used; a null transfer throws NullReferenceException here, and
                    // the decimal is formatted with the thread's current culture.
                    return ("Der blev flyttet " + transfer.Amount.ToString());
                }
        }
}
