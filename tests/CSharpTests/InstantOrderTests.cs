/*
 * Drives the order web service through its generated proxy against the shared server, checking
 * placed orders, lookups by id, the Begin/End call forms and the faults raised for bad input.
 */
using System.Web.Services.Protocols;
using ConsoleApplication1.localhost;
using Xunit;

namespace CSharpTests
{
    [Collection("serve")]
    public class InstantOrderTests
    {
        /// <summary>
        /// xUnit builds a new class instance for each test, so each test gets its own proxy pointed
        /// at the served asmx.
        /// </summary>
        private readonly InstantOrder proxy = new InstantOrder { Url = Serve.Url + "CommerceCSVS/InstantOrder.asmx" };

        [Fact]
        public void Orders_come_back_with_totals_and_ids_and_CheckStatus_finds_them()
        {
            OrderDetails first = proxy.OrderItem("ann", "secret", 1, 2);
            OrderDetails second = proxy.OrderItem("ann", "secret", 2, 3);
            Assert.Equal(19.90m, first.OrderTotal);
            Assert.Equal(73.50m, second.OrderTotal);
            // Order ids come back as strings, so later lookups parse them to int before calling
            // CheckStatus.
            Assert.NotEqual(first.oderID, second.oderID);
            Assert.True(first.ShipDate > first.OrderDate);
            Assert.Equal(3, (int)second.OrderItems.Tables[0].Rows[0]["Quantity"]);

            OrderDetails found = proxy.CheckStatus("ann", "secret", int.Parse(second.oderID));
            Assert.Equal(second.oderID, found.oderID);
            Assert.Equal(73.50m, found.OrderTotal);
        }

        [Fact]
        public void Begin_and_End_forms_reach_the_same_results()
        {
            // With no callback or state passed, End simply blocks until the request completes and
            // returns its result.
            OrderDetails ordered = proxy.EndOrderItem(proxy.BeginOrderItem("bob", "pw", 3, 1, null, null));
            Assert.Equal(120.00m, ordered.OrderTotal);
            OrderDetails found = proxy.EndCheckStatus(proxy.BeginCheckStatus("bob", "pw", int.Parse(ordered.oderID), null, null));
            Assert.Equal(ordered.oderID, found.oderID);
            Assert.Equal(120.00m, found.OrderTotal);
        }

        [Fact]
        public void Unknown_order_unknown_product_and_no_quantity_are_faults()
        {
            // Each bad case must reach the client as a SoapException: an unknown order id, unknown
            // product 99 and zero quantity.
            Assert.Throws<SoapException>(() => proxy.CheckStatus("ann", "secret", 999999));
            Assert.Throws<SoapException>(() => proxy.OrderItem("ann", "secret", 99, 1));
            Assert.Throws<SoapException>(() => proxy.OrderItem("ann", "secret", 1, 0));
        }
    }
}
