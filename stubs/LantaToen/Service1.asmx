<%@ WebService Language="C#" Class="LantaToen.Service1" %>
// Stand-in for LantaToen's Service1, a server outside this project: TransferMoney answers as
// BelraVan's AccountService does, from the amount in the request.
using System.Web.Services;
using System.Xml.Serialization;

namespace LantaToen
{
    [WebService(Namespace = "http://tempuri.org/LantaToen/Service1")]
    public class Service1 : WebService
    {
        [WebMethod]
        public string TransferMoney([XmlElement(Namespace = "http://tempuri.org/XMLSchema1.xsd")] MoneyTransfer transfer)
        {
            return "Der blev flyttet " + transfer.Amount;
        }
    }

    [XmlType(Namespace = "http://tempuri.org/XMLSchema1.xsd")]
    public class MoneyTransfer
    {
        public decimal Amount;
    }
}
