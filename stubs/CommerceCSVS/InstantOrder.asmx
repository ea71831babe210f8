<%@ WebService Language="C#" Class="CommerceCSVS.InstantOrder" %>
// A stand-in for the InstantOrder web service that ConsoleApplication1's proxy calls: orders are
// kept in memory for the application's lifetime; user name and password are taken, not checked.
using System;
using System.Collections.Generic;
using System.Data;
using System.Web.Services;
using System.Web.Services.Protocols;

namespace CommerceCSVS
{
    [WebService(Namespace = "http://tempuri.org/")]
    public class InstantOrder : WebService
    {
        private static readonly Dictionary<int, decimal> prices = new Dictionary<int, decimal> { { 1, 9.95m }, { 2, 24.50m }, { 3, 120.00m } };
        private static readonly Dictionary<int, OrderDetails> orders = new Dictionary<int, OrderDetails>();

        [WebMethod]
        public OrderDetails OrderItem(string userName, string password, int productID, int quantity)
        {
            if (!prices.ContainsKey(productID) || quantity < 1)
                throw new SoapException("No such product, or a quantity below 1.", SoapException.ClientFaultCode);
            DataTable items = new DataTable("OrderItem");
            items.Columns.Add("ProductID", typeof(int));
            items.Columns.Add("Quantity", typeof(int));
            items.Columns.Add("Price", typeof(decimal));
            items.Rows.Add(productID, quantity, prices[productID]);
            OrderDetails order = new OrderDetails();
            order.OrderDate = DateTime.Today;
            order.ShipDate = DateTime.Today.AddDays(3);
            order.OrderTotal = prices[productID] * quantity;
            order.OrderItems = new DataSet("OrderItems");
            order.OrderItems.Tables.Add(items);
            lock (orders)
            {
                int id = orders.Count + 1;
                order.oderID = id.ToString();
                orders.Add(id, order);
            }
            return order;
        }

        [WebMethod]
        public OrderDetails CheckStatus(string userName, string password, int orderID)
        {
            lock (orders)
            {
                if (!orders.ContainsKey(orderID))
                    throw new SoapException("No order has this id.", SoapException.ClientFaultCode);
                return orders[orderID];
            }
        }
    }

    public class OrderDetails
    {
        public DateTime OrderDate;
        public DateTime ShipDate;
        public decimal OrderTotal;
        public DataSet OrderItems;
        public string oderID;
    }
}
