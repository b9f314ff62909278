namespace com.zaldedor.Client.services {
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Web.Services;
    using System.Web.Services.Protocols;
    using System.Xml.Serialization;
    
    
    /// <summary>
    /// SOAP client of the upload service (web reference "services"). Its URL is the setting
    /// com_zaldedor_Client_services_Service.
    /// </summary>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Web.Services.WebServiceBindingAttribute(Name="ServiceSoap", Namespace="https://uploadservice.example/")]
    public partial class Service : System.Web.Services.Protocols.SoapHttpClientProtocol {
        
        private System.Threading.SendOrPostCallback ConnectOperationCompleted;
        
        private System.Threading.SendOrPostCallback ChunkUploadProcessOperationCompleted;
        
        private System.Threading.SendOrPostCallback UploadingCompletedOperationCompleted;
        
        private System.Threading.SendOrPostCallback ConsolidateFilesOperationCompleted;
        
        private System.Threading.SendOrPostCallback FileUploadProcessOperationCompleted;
        
        private System.Threading.SendOrPostCallback IsFileExistsOperationCompleted;
        
        public Service() {
            this.Url = global::com.zaldedor.Client.Properties.Settings.Default.com_zaldedor_Client_services_Service;
        }
        
        public event ConnectCompletedEventHandler ConnectCompleted;
        
        public event ChunkUploadProcessCompletedEventHandler ChunkUploadProcessCompleted;
        
        public event UploadingCompletedCompletedEventHandler UploadingCompletedCompleted;
        
        public event ConsolidateFilesCompletedEventHandler ConsolidateFilesCompleted;
        
        public event FileUploadProcessCompletedEventHandler FileUploadProcessCompleted;
        
        public event IsFileExistsCompletedEventHandler IsFileExistsCompleted;
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://uploadservice.example/Connect", RequestNamespace="https://uploadservice.example/", ResponseNamespace="https://uploadservice.example/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public bool Connect() {
            object[] results = this.Invoke("Connect", new object[0]);
            return ((bool)(results[0]));
        }
        
        public void ConnectAsync() {
            this.ConnectAsync(null);
        }
        
        public void ConnectAsync(object userState) {
            if ((this.ConnectOperationCompleted == null)) {
                this.ConnectOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConnectOperationCompleted);
            }
            this.InvokeAsync("Connect", new object[0], this.ConnectOperationCompleted, userState);
        }
        
        private void OnConnectOperationCompleted(object arg) {
            if ((this.ConnectCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConnectCompleted(this, new ConnectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://uploadservice.example/ChunkUploadProcess", RequestNamespace="https://uploadservice.example/", ResponseNamespace="https://uploadservice.example/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public DataDL_ResponseOfChunkFiles ChunkUploadProcess(DataDL_RequestOfChunkFiles request) {
            object[] results = this.Invoke("ChunkUploadProcess", new object[] {
                        request});
            return ((DataDL_ResponseOfChunkFiles)(results[0]));
        }
        
        public void ChunkUploadProcessAsync(DataDL_RequestOfChunkFiles request) {
            this.ChunkUploadProcessAsync(request, null);
        }
        
        public void ChunkUploadProcessAsync(DataDL_RequestOfChunkFiles request, object userState) {
            if ((this.ChunkUploadProcessOperationCompleted == null)) {
                this.ChunkUploadProcessOperationCompleted = new System.Threading.SendOrPostCallback(this.OnChunkUploadProcessOperationCompleted);
            }
            this.InvokeAsync("ChunkUploadProcess", new object[] {
                        request}, this.ChunkUploadProcessOperationCompleted, userState);
        }
        
        private void OnChunkUploadProcessOperationCompleted(object arg) {
            if ((this.ChunkUploadProcessCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ChunkUploadProcessCompleted(this, new ChunkUploadProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://uploadservice.example/UploadingCompleted", RequestNamespace="https://uploadservice.example/", ResponseNamespace="https://uploadservice.example/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public bool UploadingCompleted(int chunk_id) {
            object[] results = this.Invoke("UploadingCompleted", new object[] {
                        chunk_id});
            return ((bool)(results[0]));
        }
        
        public void UploadingCompletedAsync(int chunk_id) {
            this.UploadingCompletedAsync(chunk_id, null);
        }
        
        public void UploadingCompletedAsync(int chunk_id, object userState) {
            if ((this.UploadingCompletedOperationCompleted == null)) {
                this.UploadingCompletedOperationCompleted = new System.Threading.SendOrPostCallback(this.OnUploadingCompletedOperationCompleted);
            }
            this.InvokeAsync("UploadingCompleted", new object[] {
                        chunk_id}, this.UploadingCompletedOperationCompleted, userState);
        }
        
        private void OnUploadingCompletedOperationCompleted(object arg) {
            if ((this.UploadingCompletedCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.UploadingCompletedCompleted(this, new UploadingCompletedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://uploadservice.example/ConsolidateFiles", RequestNamespace="https://uploadservice.example/", ResponseNamespace="https://uploadservice.example/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public bool ConsolidateFiles(int queue_id) {
            object[] results = this.Invoke("ConsolidateFiles", new object[] {
                        queue_id});
            return ((bool)(results[0]));
        }
        
        public void ConsolidateFilesAsync(int queue_id) {
            this.ConsolidateFilesAsync(queue_id, null);
        }
        
        public void ConsolidateFilesAsync(int queue_id, object userState) {
            if ((this.ConsolidateFilesOperationCompleted == null)) {
                this.ConsolidateFilesOperationCompleted = new System.Threading.SendOrPostCallback(this.OnConsolidateFilesOperationCompleted);
            }
            this.InvokeAsync("ConsolidateFiles", new object[] {
                        queue_id}, this.ConsolidateFilesOperationCompleted, userState);
        }
        
        private void OnConsolidateFilesOperationCompleted(object arg) {
            if ((this.ConsolidateFilesCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.ConsolidateFilesCompleted(this, new ConsolidateFilesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://uploadservice.example/FileUploadProcess", RequestNamespace="https://uploadservice.example/", ResponseNamespace="https://uploadservice.example/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public bool FileUploadProcess(DataDL_RequestOfFileQueue request) {
            object[] results = this.Invoke("FileUploadProcess", new object[] {
                        request});
            return ((bool)(results[0]));
        }
        
        public void FileUploadProcessAsync(DataDL_RequestOfFileQueue request) {
            this.FileUploadProcessAsync(request, null);
        }
        
        public void FileUploadProcessAsync(DataDL_RequestOfFileQueue request, object userState) {
            if ((this.FileUploadProcessOperationCompleted == null)) {
                this.FileUploadProcessOperationCompleted = new System.Threading.SendOrPostCallback(this.OnFileUploadProcessOperationCompleted);
            }
            this.InvokeAsync("FileUploadProcess", new object[] {
                        request}, this.FileUploadProcessOperationCompleted, userState);
        }
        
        private void OnFileUploadProcessOperationCompleted(object arg) {
            if ((this.FileUploadProcessCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.FileUploadProcessCompleted(this, new FileUploadProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        [System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://uploadservice.example/IsFileExists", RequestNamespace="https://uploadservice.example/", ResponseNamespace="https://uploadservice.example/", Use=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        public bool IsFileExists(string file_name) {
            object[] results = this.Invoke("IsFileExists", new object[] {
                        file_name});
            return ((bool)(results[0]));
        }
        
        public void IsFileExistsAsync(string file_name) {
            this.IsFileExistsAsync(file_name, null);
        }
        
        public void IsFileExistsAsync(string file_name, object userState) {
            if ((this.IsFileExistsOperationCompleted == null)) {
                this.IsFileExistsOperationCompleted = new System.Threading.SendOrPostCallback(this.OnIsFileExistsOperationCompleted);
            }
            this.InvokeAsync("IsFileExists", new object[] {
                        file_name}, this.IsFileExistsOperationCompleted, userState);
        }
        
        private void OnIsFileExistsOperationCompleted(object arg) {
            if ((this.IsFileExistsCompleted != null)) {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.IsFileExistsCompleted(this, new IsFileExistsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
        
        public new void CancelAsync(object userState) {
            base.CancelAsync(userState);
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://uploadservice.example/")]
    public partial class DataDL_RequestOfChunkFiles {
        
        public ChunkFiles Request;
        
        public RequestType requestType;
        
        public string Data;
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://uploadservice.example/")]
    public partial class ChunkFiles {
        
        public int chunk_id;
        
        public int queue_id;
        
        public string file_name;
        
        public string file_path;
        
        public int status;
        
        public int chunkorder;
        
        public System.DateTime createddate;
        
        public System.DateTime modifydate;
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://uploadservice.example/")]
    public partial class DataDL_ResponseOfChunkFiles {
        
        public ChunkFiles Response;
        
        public bool IsUploaded;
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://uploadservice.example/")]
    public partial class DataDL_RequestOfFileQueue {
        
        public FileQueue Request;
        
        public RequestType requestType;
        
        public string Data;
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.1433")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="https://uploadservice.example/")]
    public partial class FileQueue {
        
        public int queue_id;
        
        public int file_size;
        
        public string file_name;
        
        public string file_path;
        
        public int status;
        
        public int number_chunk;
        
        public System.DateTime createddate;
        
        public System.DateTime modifydate;
        
        public string center_name;
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ConnectCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal ConnectCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(this.results[0]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ChunkUploadProcessCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal ChunkUploadProcessCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public DataDL_ResponseOfChunkFiles Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((DataDL_ResponseOfChunkFiles)(this.results[0]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class UploadingCompletedCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal UploadingCompletedCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(this.results[0]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ConsolidateFilesCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal ConsolidateFilesCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(this.results[0]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class FileUploadProcessCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal FileUploadProcessCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(this.results[0]));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class IsFileExistsCompletedEventArgs : System.ComponentModel.AsyncCompletedEventArgs {
        
        private object[] results;
        
        internal IsFileExistsCompletedEventArgs(object[] results, System.Exception exception, bool cancelled, object userState) : 
                base(exception, cancelled, userState) {
            this.results = results;
        }
        
        public bool Result {
            get {
                this.RaiseExceptionIfNecessary();
                return ((bool)(this.results[0]));
            }
        }
    }
}
