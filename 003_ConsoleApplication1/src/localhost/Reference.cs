/*
 * Client proxy for a SOAP order service with two operations: ordering an item and checking an
 * order's status. Each operation comes as a blocking call plus a Begin/End pair. The blocking form
 * passes its arguments in declared order to Invoke. Begin starts the same call, and End, given the
 * IAsyncResult from that Begin, finishes it. Every reply is deserialized into OrderDetails and
 * taken from the first slot of the result array.
 */
namespace ConsoleApplication1.localhost {
    using System;
    using System.Data;
    using System.Diagnostics;
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="InstantOrderSoap", Namespace="http://tempuri.org/")]
    public class InstantOrder : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        /// <summary>
        /// The endpoint is fixed at construction; set Url afterwards to reach another server.
        /// </summary>
        public InstantOrder() {
            this.Url = "http://localhost/CommerceCSVS/InstantOrder.asmx";
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OrderItem", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public OrderDetails OrderItem(string userName, string password, int productID, int quantity) {
            // The array order must match the parameter order in the service contract, since Invoke
            // serializes the values positionally under the operation name.
            object[] results = this.Invoke("OrderItem", new object[] {
                        userName,
                        password,
                        productID,
                        quantity});
            // The wrapped response carries a single return value, so element zero holds the
            // OrderDetails.
            return ((OrderDetails)(results[0]));
        }
        
        public System.IAsyncResult BeginOrderItem(string userName, string password, int productID, int quantity, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("OrderItem", new object[] {
                        userName,
                        password,
                        productID,
                        quantity}, callback, asyncState);
        }
        
        /// <summary>
        /// Must receive the IAsyncResult returned by BeginOrderItem; EndInvoke blocks until the
        /// reply arrives and rethrows any fault from the call.
        /// </summary>
        public OrderDetails EndOrderItem(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((OrderDetails)(results[0]));
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckStatus", RequestNamespace="http://tempuri.org/", ResponseNamespace="http://tempuri.org/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public OrderDetails CheckStatus(string userName, string password, int orderID) {
            object[] results = this.Invoke("CheckStatus", new object[] {
                        userName,
                        password,
                        orderID});
            return ((OrderDetails)(results[0]));
        }
        
        public System.IAsyncResult BeginCheckStatus(string userName, string password, int orderID, System.AsyncCallback callback, object asyncState) {
            return this.BeginInvoke("CheckStatus", new object[] {
                        userName,
                        password,
                        orderID}, callback, asyncState);
        }
        
        public OrderDetails EndCheckStatus(System.IAsyncResult asyncResult) {
            object[] results = this.EndInvoke(asyncResult);
            return ((OrderDetails)(results[0]));
        }
    }
    
    /// <summary>
    /// Plain data shape filled by XML deserialization of the reply; its public fields map to
    /// elements of the same names.
    /// </summary>
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://tempuri.org/")]
    public class OrderDetails {
        
        public System.DateTime OrderDate;
        
        public System.DateTime ShipDate;
        
        public decimal OrderTotal;
        
        /// <summary>
        /// Line items arrive as a serialized DataSet rather than typed objects.
        /// </summary>
        public System.Data.DataSet OrderItems;
        
        public string oderID;
    }
}
