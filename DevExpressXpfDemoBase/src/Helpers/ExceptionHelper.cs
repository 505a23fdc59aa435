/*
 * Joins the messages of an exception and its inner exceptions, outermost first, each ending in
 * "\n"; null gives an empty string.
 */
using System;

namespace DevExpress.Xpf.DemoBase.Helpers {
    public static class ExceptionHelper {
        public static string GetMessage(Exception e) {
            string result = string.Empty;
            while(e != null) {
                result += e.Message + "\n";
                e = e.InnerException;
            }
            return result;
        }
    }
}
