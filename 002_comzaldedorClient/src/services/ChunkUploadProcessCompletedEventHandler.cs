namespace com.zaldedor.Client.services {
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    public delegate void ChunkUploadProcessCompletedEventHandler(object sender, ChunkUploadProcessCompletedEventArgs e);
}
