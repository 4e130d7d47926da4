// Stand-in for the billing service that sells SMS credit (短信购买): a payment server that can't be had here. It takes
// orders and answers whether each one is paid. Nothing in the program pays an order: an order stays unpaid, and only a
// test's own call to Pay marks it paid.
using System;
using System.Collections.Generic;

namespace SmsBilling
{
    public static class SmsBilling
    {
        /// <summary>
        /// Price of one message, in yuan.
        /// </summary>
        public const decimal DanJia = 0.1m;

        static readonly Dictionary<string, bool> Orders = new Dictionary<string, bool>();

        /// <summary>
        /// Opens an order for count messages at money yuan and returns its number.
        /// </summary>
        public static string Order(int count, decimal money)
        {
            lock (Orders)
            {
                string id = DateTime.Now.ToString("yyyyMMdd") + (Orders.Count + 1).ToString("0000");
                Orders[id] = false;
                return id;
            }
        }

        public static bool IsPaid(string id)
        {
            lock (Orders)
                return Orders.ContainsKey(id) && Orders[id];
        }

        /// <summary>
        /// Marks the order paid. For tests only: the program never calls it.
        /// </summary>
        public static void Pay(string id)
        {
            lock (Orders)
                if (Orders.ContainsKey(id))
                    Orders[id] = true;
        }
    }
}
