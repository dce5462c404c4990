/*
 * SQL CLR stored procedure that turns an XML order into one batched SQL command: an Orders row, an
 * Order Details row and a stock decrement per OrderItem, then a SELECT of the new order id. The
 * batch runs on the caller's own connection inside a transaction, and its result is streamed back
 * to the client through the pipe.
 */
using System;
using System.Collections.Generic;
using System.Data.SqlClient;
using System.Data.SqlTypes;
using Microsoft.SqlServer.Server;
using System.Xml;

namespace ALVITRO
{
    public class StoredProcedures
    {
        [Microsoft.SqlServer.Server.SqlProcedure]
        public static void CreateNewOrder(SqlXml NewOrderInfo)
        {
          
            XmlDocument newOrderXML = new XmlDocument();
            //Get XML document from xml parameter
            newOrderXML.LoadXml(NewOrderInfo.Value);

            //Parse customer data from Xml document
            int customerId = int.Parse(newOrderXML.SelectSingleNode("/NewOrder/CustomerID").InnerText);
            // The order key is generated here rather than by the database and sent as a string, so
            // the same value can be returned by the final SELECT.
            Guid guidOrderId = Guid.NewGuid();

            // Insert into orders
            int employeeId;
            // A missing CustomerID or EmployeeID node throws before any connection is opened.
            employeeId = int.Parse(newOrderXML.SelectSingleNode("/NewOrder/EmployeeID").InnerText);

            // A context connection runs in the calling session instead of opening a new network
            // connection.
            using (SqlConnection conn = new SqlConnection("context connection=true"))
            {
                conn.Open();
                // The order, its lines and the stock changes are stored together or not at all.
                SqlTransaction transaction = conn.BeginTransaction();
                List<SqlParameter> parameters = new List<SqlParameter>();
                string insertSQL = "INSERT Orders (OrderID, CustomerID, EmployeeID, OrderDate ) values (@OrderID, @CustomerID, @EmployeeID, GETDATE());";
                parameters.Add(new SqlParameter("@OrderID", guidOrderId.ToString()));
                parameters.Add(new SqlParameter("@CustomerID", customerId));
                parameters.Add(new SqlParameter("@EmployeeID", employeeId));

                //insert order items
                XmlNodeList orderLines = newOrderXML.SelectNodes("/NewOrder/OrderItem");
                int ProductId;
                decimal price;
                int quantity;
                // Suffixes each line's parameter names so they stay unique in one batch, e.g. two
                // items give @ProductID0 and @ProductID1, while all rows share @OrderID.
                int lineIndex = 0;
                foreach (XmlNode line in orderLines)
                {
                    ProductId = int.Parse(line.Attributes["ProductID"].Value);
                    quantity = int.Parse(line.Attributes["Quantity"].Value);
                    price = decimal.Parse(line.Attributes["Price"].Value);
                    insertSQL += string.Format("INSERT [Order Details] (OrderID, ProductID, Quantity, Price) values (@OrderID, @ProductID{0}, @Quantity{0}, @Price{0}); ", lineIndex);
                    parameters.Add(new SqlParameter("@ProductID" + lineIndex, ProductId));
                    parameters.Add(new SqlParameter("@Quantity" + lineIndex, quantity));
                    parameters.Add(new SqlParameter("@Price" + lineIndex, price));
                    //Discount product stock
                    insertSQL += string.Format("UPDATE Products Set Stock = Stock - @Quantity{0} where ProductId = @ProductID{0}; ", lineIndex);
                    lineIndex++;
                }

                insertSQL += "SELECT @OrderID as OrderID";
                
                //Create the command
                System.Data.SqlClient.SqlCommand Command = new System.Data.SqlClient.SqlCommand(insertSQL, conn);
                Command.Parameters.AddRange(parameters.ToArray());
                Command.Transaction = transaction;
                //Execute the command
                try
                {
                    // Runs the whole batch and forwards the OrderID result set to the client.
                    Microsoft.SqlServer.Server.SqlContext.Pipe.ExecuteAndSend(Command);
                    transaction.Commit();
                }
                catch
                {
                    // Any failure undoes every statement in the batch, then rethrows so the caller
                    // still sees the error.
                    transaction.Rollback();
                    throw;
                }
            }
        }
    }
}
