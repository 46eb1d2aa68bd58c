/*
 * Stores the file path given to its constructor for the readers and writers that create it; its
 * LoadFile throws NotSupportedException.
 */
using System;

namespace StarterDataAccess.XMLFile.XML
{
    public class XMLFileLoader : IXMLFileLoader
    {
        private string _filePath;

        public XMLFileLoader(
                            string filePath)
        {
            _filePath = filePath;
        }

        public string LoadFile()
        {
            throw new NotSupportedException();
        }
    }

}
