/*
 * Declares Transformation, a public class that has only a parameterless constructor.
 */
using System.Xml.Serialization;

namespace PrisaLin
{
    public class Transformation
    {
        public Transformation()
        {
        }
    }
}
