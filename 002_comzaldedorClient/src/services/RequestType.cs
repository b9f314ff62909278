namespace com.zaldedor.Client.services {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://uploadservice.example/")]
    public enum RequestType {
        
        FILEQUEUE,
        
        CHUNKFILE,
    }
}
