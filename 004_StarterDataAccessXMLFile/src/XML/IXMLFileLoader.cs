/*
 * Declares one loading operation, LoadFile, that returns a string.
 */
namespace StarterDataAccess.XMLFile.XML
{
    public interface IXMLFileLoader
    {
        string LoadFile();
    }
}
