/*
 * Builds synthetic Order lists, 1000 rows by default, with IDs from 1 and values cycled by modulo:
 * ID 40 gives an OrderDate of today, Price 100 and Quantity 20. Every item shares one preview
 * path.
 */
using System;
using System.Collections.Generic;

namespace DevExpress.Xpf.DemoBase.DataClasses {
    public class OrderDataSourceCreator {
        public static List<Order> CreateDataSource() { return CreateDataSource(1000); }
        public static List<Order> CreateDataSource(int rowCount) {
            List<Order> items = new List<Order>();
            for(int i = 0; i < rowCount; i++) {
                items.Add(CreateItem(i + 1));
            }
            return items;
        }
        static Order CreateItem(int id) {
            return new Order() { ID = id, Name = "Name " + id.ToString(), OrderDate = DateTime.Today.AddDays(-id % 20), Price = 100 + id % 10, Quantity = 10 + id % 15,
                Preview = "c:/0.png" };
        }
    }
}
