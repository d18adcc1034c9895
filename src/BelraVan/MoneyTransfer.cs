namespace BelraVan
{
    /// <remarks/>
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/MoneyTransferSchema.xsd")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://tempuri.org/MoneyTransferSchema.xsd", IsNullable=false)]
    public class MoneyTransfer {
        
        /// <remarks/>
        public int FromAccount;
        
        /// <remarks/>
        public int ToAccount;
        
        /// <remarks/>
        public decimal Amount;
        
        /// <remarks/>
        public System.DateTime TimeStamp;
        
        /// <remarks/>
        public int MessageId;
    }
}
