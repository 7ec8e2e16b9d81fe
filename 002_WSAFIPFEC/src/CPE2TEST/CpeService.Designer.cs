#pragma warning disable SA1200 // Using directives should be placed correctly
using System.Web.Services;
using System.Threading;
using System.Web.Services.Protocols;
using System.Xml.Serialization;
using System.ComponentModel;
#pragma warning restore SA1200 // Using directives should be placed correctly

namespace WSAFIPFEC.CPE2TEST
{
    public partial class CpeService : SoapHttpClientProtocol
    {
        /// <remarks/>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud)
        {
            this.desvioCPEAutomotorDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void desvioCPEAutomotorDGAsync(Auth auth, DesvioAutomotorDGSolicitud solicitud, object userState)
        {
            if ((this.desvioCPEAutomotorDGOperationCompleted == null))
            {
                this.desvioCPEAutomotorDGOperationCompleted = new SendOrPostCallback(this.OndesvioCPEAutomotorDGOperationCompleted);
            }

            this.InvokeAsync("desvioCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.desvioCPEAutomotorDGOperationCompleted, userState);
        }

        private void OndesvioCPEAutomotorDGOperationCompleted(object arg)
        {
            if ((this.desvioCPEAutomotorDGCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.desvioCPEAutomotorDGCompleted(this, new desvioCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviaria", RequestElementName = "ConfirmacionDefinitivaCPEFerroviariaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConfirmacionDefinitivaCPEFerroviariaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviaria([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaSolicitud solicitud)
        {
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud)
        {
            this.confirmacionDefinitivaCPEFerroviariaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaAsync(Auth auth, ConfirmacionFerroviariaSolicitud solicitud, object userState)
        {
            if ((this.confirmacionDefinitivaCPEFerroviariaOperationCompleted == null))
            {
                this.confirmacionDefinitivaCPEFerroviariaOperationCompleted = new SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted);
            }

            this.InvokeAsync("confirmacionDefinitivaCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaOperationCompleted, userState);
        }

        private void OnconfirmacionDefinitivaCPEFerroviariaOperationCompleted(object arg)
        {
            if ((this.confirmacionDefinitivaCPEFerroviariaCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEFerroviariaCompleted(this, new confirmacionDefinitivaCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEFerroviariaDG", RequestElementName = "ConfirmacionDefinitivaCPEFerroviariaDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConfirmacionDefinitivaCPEFerroviariaDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEFerroviariaDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionFerroviariaDGSolicitud solicitud)
        {
            object[] results = this.Invoke("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud)
        {
            this.confirmacionDefinitivaCPEFerroviariaDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void confirmacionDefinitivaCPEFerroviariaDGAsync(Auth auth, ConfirmacionFerroviariaDGSolicitud solicitud, object userState)
        {
            if ((this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted == null))
            {
                this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted = new SendOrPostCallback(this.OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted);
            }

            this.InvokeAsync("confirmacionDefinitivaCPEFerroviariaDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEFerroviariaDGOperationCompleted, userState);
        }

        private void OnconfirmacionDefinitivaCPEFerroviariaDGOperationCompleted(object arg)
        {
            if ((this.confirmacionDefinitivaCPEFerroviariaDGCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEFerroviariaDGCompleted(this, new confirmacionDefinitivaCPEFerroviariaDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEAutomotorDG", RequestElementName = "ConfirmacionDefinitivaCPEAutomotorDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConfirmacionDefinitivaCPEAutomotorDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEAutomotorDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionAutomotorDGSolicitud solicitud)
        {
            object[] results = this.Invoke("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud)
        {
            this.confirmacionDefinitivaCPEAutomotorDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void confirmacionDefinitivaCPEAutomotorDGAsync(Auth auth, ConfirmacionAutomotorDGSolicitud solicitud, object userState)
        {
            if ((this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted == null))
            {
                this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted = new SendOrPostCallback(this.OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted);
            }

            this.InvokeAsync("confirmacionDefinitivaCPEAutomotorDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEAutomotorDGOperationCompleted, userState);
        }

        private void OnconfirmacionDefinitivaCPEAutomotorDGOperationCompleted(object arg)
        {
            if ((this.confirmacionDefinitivaCPEAutomotorDGCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEAutomotorDGCompleted(this, new confirmacionDefinitivaCPEAutomotorDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/confirmacionDefinitivaCPEDuctosDG", RequestElementName = "ConfirmacionDefinitivaCPEDuctosDGReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConfirmacionDefinitivaCPEDuctosDGResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta confirmacionDefinitivaCPEDuctosDG([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConfirmacionDuctosDGSolicitud solicitud)
        {
            object[] results = this.Invoke("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud)
        {
            this.confirmacionDefinitivaCPEDuctosDGAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void confirmacionDefinitivaCPEDuctosDGAsync(Auth auth, ConfirmacionDuctosDGSolicitud solicitud, object userState)
        {
            if ((this.confirmacionDefinitivaCPEDuctosDGOperationCompleted == null))
            {
                this.confirmacionDefinitivaCPEDuctosDGOperationCompleted = new SendOrPostCallback(this.OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted);
            }

            this.InvokeAsync("confirmacionDefinitivaCPEDuctosDG", new object[] {
                        auth,
                        solicitud}, this.confirmacionDefinitivaCPEDuctosDGOperationCompleted, userState);
        }

        private void OnconfirmacionDefinitivaCPEDuctosDGOperationCompleted(object arg)
        {
            if ((this.confirmacionDefinitivaCPEDuctosDGCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.confirmacionDefinitivaCPEDuctosDGCompleted(this, new confirmacionDefinitivaCPEDuctosDGCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/consultaCPEFerroviariaPorNroOperativo", RequestElementName = "ConsultaCPEFerroviariaPorNroOperativoReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "ConsultaCPEFerroviariaPorNroOperativoResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteFerroviariaResumenRespuesta consultaCPEFerroviariaPorNroOperativo([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud)
        {
            object[] results = this.Invoke("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteFerroviariaResumenRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud)
        {
            this.consultaCPEFerroviariaPorNroOperativoAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void consultaCPEFerroviariaPorNroOperativoAsync(Auth auth, ConsultaCPEFerroviariaPorNroOperativoSolicitud solicitud, object userState)
        {
            if ((this.consultaCPEFerroviariaPorNroOperativoOperationCompleted == null))
            {
                this.consultaCPEFerroviariaPorNroOperativoOperationCompleted = new SendOrPostCallback(this.OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted);
            }

            this.InvokeAsync("consultaCPEFerroviariaPorNroOperativo", new object[] {
                        auth,
                        solicitud}, this.consultaCPEFerroviariaPorNroOperativoOperationCompleted, userState);
        }

        private void OnconsultaCPEFerroviariaPorNroOperativoOperationCompleted(object arg)
        {
            if ((this.consultaCPEFerroviariaPorNroOperativoCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.consultaCPEFerroviariaPorNroOperativoCompleted(this, new consultaCPEFerroviariaPorNroOperativoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/editarCPEFerroviaria", RequestElementName = "EditarCPEFerroviariaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "EditarCPEFerroviariaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEFerroviaria([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaFerroviariaSolicitud solicitud)
        {
            object[] results = this.Invoke("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEFerroviariaAsync(Auth auth, EditarActivaFerroviariaSolicitud solicitud)
        {
            this.editarCPEFerroviariaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void editarCPEFerroviariaAsync(Auth auth, EditarActivaFerroviariaSolicitud solicitud, object userState)
        {
            if ((this.editarCPEFerroviariaOperationCompleted == null))
            {
                this.editarCPEFerroviariaOperationCompleted = new SendOrPostCallback(this.OneditarCPEFerroviariaOperationCompleted);
            }

            this.InvokeAsync("editarCPEFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEFerroviariaOperationCompleted, userState);
        }

        private void OneditarCPEFerroviariaOperationCompleted(object arg)
        {
            if ((this.editarCPEFerroviariaCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEFerroviariaCompleted(this, new editarCPEFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGFerroviaria", RequestElementName = "EditarCPEDGFerroviariaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "EditarCPEDGFerroviariaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGFerroviaria([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGFerroviariaSolicitud solicitud)
        {
            object[] results = this.Invoke("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud)
        {
            this.editarCPEDGFerroviariaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void editarCPEDGFerroviariaAsync(Auth auth, EditarActivaDGFerroviariaSolicitud solicitud, object userState)
        {
            if ((this.editarCPEDGFerroviariaOperationCompleted == null))
            {
                this.editarCPEDGFerroviariaOperationCompleted = new SendOrPostCallback(this.OneditarCPEDGFerroviariaOperationCompleted);
            }

            this.InvokeAsync("editarCPEDGFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGFerroviariaOperationCompleted, userState);
        }

        private void OneditarCPEDGFerroviariaOperationCompleted(object arg)
        {
            if ((this.editarCPEDGFerroviariaCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGFerroviariaCompleted(this, new editarCPEDGFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGAutomotor", RequestElementName = "EditarCPEDGAutomotorReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "EditarCPEDGAutomotorResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGAutomotor([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGAutomotorSolicitud solicitud)
        {
            object[] results = this.Invoke("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGAutomotorAsync(Auth auth, EditarActivaDGAutomotorSolicitud solicitud)
        {
            this.editarCPEDGAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void editarCPEDGAutomotorAsync(Auth auth, EditarActivaDGAutomotorSolicitud solicitud, object userState)
        {
            if ((this.editarCPEDGAutomotorOperationCompleted == null))
            {
                this.editarCPEDGAutomotorOperationCompleted = new SendOrPostCallback(this.OneditarCPEDGAutomotorOperationCompleted);
            }

            this.InvokeAsync("editarCPEDGAutomotor", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGAutomotorOperationCompleted, userState);
        }

        private void OneditarCPEDGAutomotorOperationCompleted(object arg)
        {
            if ((this.editarCPEDGAutomotorCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGAutomotorCompleted(this, new editarCPEDGAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/editarCPEDGDuctos", RequestElementName = "EditarCPEDGDuctosReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "EditarCPEDGDuctosResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEDGDuctos([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarActivaDGDuctosSolicitud solicitud)
        {
            object[] results = this.Invoke("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEDGDuctosAsync(Auth auth, EditarActivaDGDuctosSolicitud solicitud)
        {
            this.editarCPEDGDuctosAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void editarCPEDGDuctosAsync(Auth auth, EditarActivaDGDuctosSolicitud solicitud, object userState)
        {
            if ((this.editarCPEDGDuctosOperationCompleted == null))
            {
                this.editarCPEDGDuctosOperationCompleted = new SendOrPostCallback(this.OneditarCPEDGDuctosOperationCompleted);
            }

            this.InvokeAsync("editarCPEDGDuctos", new object[] {
                        auth,
                        solicitud}, this.editarCPEDGDuctosOperationCompleted, userState);
        }

        private void OneditarCPEDGDuctosOperationCompleted(object arg)
        {
            if ((this.editarCPEDGDuctosCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEDGDuctosCompleted(this, new editarCPEDGDuctosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/editarCPEConfirmadaFerroviaria", RequestElementName = "EditarCPEConfirmadaFerroviariaReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "EditarCPEConfirmadaFerroviariaResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CartaPorteRespuesta editarCPEConfirmadaFerroviaria([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] EditarCPEConfirmadaFerroviariaSolicitud solicitud)
        {
            object[] results = this.Invoke("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud});
            return ((CartaPorteRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void editarCPEConfirmadaFerroviariaAsync(Auth auth, EditarCPEConfirmadaFerroviariaSolicitud solicitud)
        {
            this.editarCPEConfirmadaFerroviariaAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void editarCPEConfirmadaFerroviariaAsync(Auth auth, EditarCPEConfirmadaFerroviariaSolicitud solicitud, object userState)
        {
            if ((this.editarCPEConfirmadaFerroviariaOperationCompleted == null))
            {
                this.editarCPEConfirmadaFerroviariaOperationCompleted = new SendOrPostCallback(this.OneditarCPEConfirmadaFerroviariaOperationCompleted);
            }

            this.InvokeAsync("editarCPEConfirmadaFerroviaria", new object[] {
                        auth,
                        solicitud}, this.editarCPEConfirmadaFerroviariaOperationCompleted, userState);
        }

        private void OneditarCPEConfirmadaFerroviariaOperationCompleted(object arg)
        {
            if ((this.editarCPEConfirmadaFerroviariaCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.editarCPEConfirmadaFerroviariaCompleted(this, new editarCPEConfirmadaFerroviariaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }

        /// <remarks/>
        [SoapDocumentMethod("https://serviciosjava.afip.gob.ar/wscpe/autorizarCPEAutomotor", RequestElementName = "AutorizarCPEAutomotorReq", RequestNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", ResponseElementName = "AutorizarCPEAutomotorResp", ResponseNamespace = "https://serviciosjava.afip.gob.ar/wscpe/", Use = System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle = System.Web.Services.Protocols.SoapParameterStyle.Wrapped)]
        [return: System.Xml.Serialization.XmlElement("respuesta", Form = System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DetalleAutomotorRespuesta autorizarCPEAutomotor([System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] Auth auth, [System.Xml.Serialization.XmlElement(Form = System.Xml.Schema.XmlSchemaForm.Unqualified)] AutorizarAutomotorSolicitud solicitud)
        {
            object[] results = this.Invoke("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud});
            return ((DetalleAutomotorRespuesta)(results[0]));
        }
        
        /// <remarks/>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud)
        {
            this.autorizarCPEAutomotorAsync(auth, solicitud, null);
        }

        /// <remarks/>
        public void autorizarCPEAutomotorAsync(Auth auth, AutorizarAutomotorSolicitud solicitud, object userState)
        {
            if ((this.autorizarCPEAutomotorOperationCompleted == null))
            {
                this.autorizarCPEAutomotorOperationCompleted = new SendOrPostCallback(this.OnautorizarCPEAutomotorOperationCompleted);
            }

            this.InvokeAsync("autorizarCPEAutomotor", new object[] {
                        auth,
                        solicitud}, this.autorizarCPEAutomotorOperationCompleted, userState);
        }

        private void OnautorizarCPEAutomotorOperationCompleted(object arg)
        {
            if ((this.autorizarCPEAutomotorCompleted != null))
            {
                System.Web.Services.Protocols.InvokeCompletedEventArgs invokeArgs = ((System.Web.Services.Protocols.InvokeCompletedEventArgs)(arg));
                this.autorizarCPEAutomotorCompleted(this, new autorizarCPEAutomotorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState));
            }
        }
    }
}
