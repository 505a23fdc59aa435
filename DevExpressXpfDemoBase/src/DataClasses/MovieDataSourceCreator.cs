/*
 * Builds synthetic Movie lists, 10 rows by default, with IDs from 1 and values cycled by modulo:
 * ID 23 gives an OrderDate 3 days ago, Price 103 and Quantity 18. Every item shares one preview
 * path.
 */
using System;
using System.Collections.Generic;

namespace DevExpress.Xpf.DemoBase.DataClasses {
    public class MovieDataSourceCreator {
        public static List<Movie> CreateDataSource() { return CreateDataSource(10); }
        public static List<Movie> CreateDataSource(int rowCount) {
            List<Movie> items = new List<Movie>();
            for(int i = 0; i < rowCount; i++) {
                items.Add(CreateItem(i + 1));
            }
            return items;
        }
        static Movie CreateItem(int id) {
            return new Movie() { ID = id, Name = "Name " + id.ToString(), OrderDate = DateTime.Today.AddDays(-id % 20), Price = 100 + id % 10, Quantity = 10 + id % 15, Preview = "movies/0.wmv" };
        }
    }
}
