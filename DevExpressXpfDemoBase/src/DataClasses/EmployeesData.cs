/*
 * Supplies employee demo data from the embedded Data/Employees.xml resource, either as typed
 * Employee objects or as an untyped DataView, along with cached male and female placeholder
 * images. NewDataSource and NewDataView each open a fresh resource stream and parse it again, so
 * every read returns a new, independent copy. DataSource is simply another name for NewDataSource.
 * XmlRoot lets the serializer map the Employees root element onto this list type.
 */
using System.Data;
using System.IO;
using System.Xml.Serialization;
using System.Collections.Generic;
using System.Windows.Media;
using System.Windows;
using System.Reflection;
using DevExpress.DemoData.Helpers;
using DevExpress.Utils;

namespace DevExpress.Xpf.DemoBase.DataClasses {
    [XmlRoot("Employees")]
    public class EmployeesData : List<Employee> {
        /// <summary>
        /// Each image is loaded on the first access of its property and reused afterwards.
        /// </summary>
        static ImageSource imageMaleSrc;
        static ImageSource imageFemaleSrc;
        public static List<Employee> NewDataSource {
            get {
                XmlSerializer serializer = new XmlSerializer(typeof(EmployeesData));
                return (List<Employee>)serializer.Deserialize(GetDataStream());
            }
        }
        public static List<Employee> DataSource {
            get { return NewDataSource; }
        }
        public static DataView NewDataView {
            get {
                DataSet ds = new DataSet();
                ds.ReadXml(GetDataStream());
                // Only the first table that ReadXml builds from the document is exposed.
                return ds.Tables[0].DefaultView;
            }
        }
        public static Stream GetDataStream() {
            return AssemblyHelper.GetResourceStream(typeof(EmployeesData).Assembly, "Data/Employees.xml", true);
        }
        public static ImageSource ImageMale {
            get {
                if(imageMaleSrc == null) {
                    imageMaleSrc = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(EmployeesData).Assembly, "Images/Person_Male.png"));
                }
                return imageMaleSrc;
            }
        }
        public static ImageSource ImageFemale {
            get {
                if(imageFemaleSrc == null) {
                    imageFemaleSrc = ImageSourceHelper.GetImageSource(AssemblyHelper.GetResourceUri(typeof(EmployeesData).Assembly, "Images/Person_Female.png"));
                }
                return imageFemaleSrc;
            }
        }
    }
}
