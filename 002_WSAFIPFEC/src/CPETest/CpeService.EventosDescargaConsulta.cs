#pragma warning disable 1591

namespace WSAFIPFEC.CPETest {
    
    
    public partial class CpeService : System.Web.Services.Protocols.SoapHttpClientProtocol {

        /// <remarks/>
        public event rechazoCPECompletedEventHandler rechazoCPECompleted {
            // Delegate.Combine returns a new delegate rather than changing the old one, so a
            // notification already being raised keeps its old handler list. Combining with null
            // yields the value itself, which lets the first subscriber start from an empty event.
            add {
                // The cast is needed because Combine returns the base Delegate type. It cannot
                // fail here, since both operands share this handler type or are null.
                this.r = ((rechazoCPECompletedEventHandler)(System.Delegate.Combine(this.r, value)));
            }
            // Delegate.Remove drops only the last matching occurrence. It returns null once no
            // handlers remain, so the event reads as having no subscribers again.
            remove {
                // Removing a handler that was never added leaves the list unchanged and throws
                // nothing. Passing null is also allowed.
                this.r = ((rechazoCPECompletedEventHandler)(System.Delegate.Remove(this.r, value)));
            }
        }
        
        /// <remarks/>
        public event descargadoDestinoCPECompletedEventHandler descargadoDestinoCPECompleted {
            // Adding the same handler twice makes it run twice per completion. Removing it once
            // leaves one copy subscribed.
            add {
                this.s = ((descargadoDestinoCPECompletedEventHandler)(System.Delegate.Combine(this.s, value)));
            }
            remove {
                this.s = ((descargadoDestinoCPECompletedEventHandler)(System.Delegate.Remove(this.s, value)));
            }
        }
        
        /// <remarks/>
        public event descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler descargadoDestinoCPEEmisionDestinoDGCompleted {
            // This event keeps its own delegate, separate from the similar event above. Sharing
            // one delegate between two events would make the subscribers of one also receive the
            // other's notifications.
            add {
                this.u = ((descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.u, value)));
            }
            remove {
                this.u = ((descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.u, value)));
            }
        }
        
        /// <remarks/>
        public event aceptarEmisionDGCompletedEventHandler aceptarEmisionDGCompleted {
            // Add and remove must name the same delegate. Otherwise unsubscribing silently fails
            // and the handler keeps firing.
            add {
                this.v = ((aceptarEmisionDGCompletedEventHandler)(System.Delegate.Combine(this.v, value)));
            }
            remove {
                this.v = ((aceptarEmisionDGCompletedEventHandler)(System.Delegate.Remove(this.v, value)));
            }
        }
        
        /// <remarks/>
        public event rechazarEmisionDGCompletedEventHandler rechazarEmisionDGCompleted {
            // The cast in Remove is needed for the same reason as in Combine. A null result casts
            // to null without error.
            add {
                this.w = ((rechazarEmisionDGCompletedEventHandler)(System.Delegate.Combine(this.w, value)));
            }
            remove {
                this.w = ((rechazarEmisionDGCompletedEventHandler)(System.Delegate.Remove(this.w, value)));
            }
        }
        
        /// <remarks/>
        public event aceptarEmisionDestinoDGCompletedEventHandler aceptarEmisionDestinoDGCompleted {
            add {
                this.x = ((aceptarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.x, value)));
            }
            remove {
                this.x = ((aceptarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.x, value)));
            }
        }
        
        /// <remarks/>
        public event rechazarEmisionDestinoDGCompletedEventHandler rechazarEmisionDestinoDGCompleted {
            add {
                this.y = ((rechazarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.y, value)));
            }
            remove {
                this.y = ((rechazarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.y, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEPorDestinoCompletedEventHandler consultarCPEPorDestinoCompleted {
            // Subscribers are called in the order they were added, because Combine appends to the
            // end of the list.
            add {
                this.z = ((consultarCPEPorDestinoCompletedEventHandler)(System.Delegate.Combine(this.z, value)));
            }
            remove {
                this.z = ((consultarCPEPorDestinoCompletedEventHandler)(System.Delegate.Remove(this.z, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEPPendientesDeResolucionCompletedEventHandler consultarCPEPPendientesDeResolucionCompleted {
            // A handler removed while a completion is being raised may still be called for that
            // one completion. The removal replaces the stored delegate but does not change the one
            // already in use.
            add {
                this.aa = ((consultarCPEPPendientesDeResolucionCompletedEventHandler)(System.Delegate.Combine(this.aa, value)));
            }
            remove {
                this.aa = ((consultarCPEPPendientesDeResolucionCompletedEventHandler)(System.Delegate.Remove(this.aa, value)));
            }
        }
        
        /// <remarks/>
        public event cerrarContingenciaCPECompletedEventHandler cerrarContingenciaCPECompleted {
            add {
                this.ab = ((cerrarContingenciaCPECompletedEventHandler)(System.Delegate.Combine(this.ab, value)));
            }
            remove {
                this.ab = ((cerrarContingenciaCPECompletedEventHandler)(System.Delegate.Remove(this.ab, value)));
            }
        }
        
        /// <remarks/>
        public event cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler cerrarContingenciaCPEEmisionDestinoDGCompleted {
            add {
                this.ac = ((cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.ac, value)));
            }
            remove {
                this.ac = ((cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.ac, value)));
            }
        }
        
        /// <remarks/>
        public event consultarPlantasCompletedEventHandler consultarPlantasCompleted {
            add {
                this.ad = ((consultarPlantasCompletedEventHandler)(System.Delegate.Combine(this.ad, value)));
            }
            remove {
                this.ad = ((consultarPlantasCompletedEventHandler)(System.Delegate.Remove(this.ad, value)));
            }
        }
        
        /// <remarks/>
        public event consultarPlantasDGCompletedEventHandler consultarPlantasDGCompleted {
            add {
                this.ae = ((consultarPlantasDGCompletedEventHandler)(System.Delegate.Combine(this.ae, value)));
            }
            remove {
                this.ae = ((consultarPlantasDGCompletedEventHandler)(System.Delegate.Remove(this.ae, value)));
            }
        }
        
        /// <remarks/>
        public event autorizarCPEFerroviariaCompletedEventHandler autorizarCPEFerroviariaCompleted {
            // The rail authorization events follow the same add and remove rules as the ones
            // above. Only the handler type and the stored delegate differ.
            add {
                this.af = ((autorizarCPEFerroviariaCompletedEventHandler)(System.Delegate.Combine(this.af, value)));
            }
            remove {
                this.af = ((autorizarCPEFerroviariaCompletedEventHandler)(System.Delegate.Remove(this.af, value)));
            }
        }
        
        /// <remarks/>
        public event autorizarCPEFerroviariaDGCompletedEventHandler autorizarCPEFerroviariaDGCompleted {
            add {
                this.ag = ((autorizarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Combine(this.ag, value)));
            }
            remove {
                this.ag = ((autorizarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Remove(this.ag, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEFerroviariaCompletedEventHandler consultarCPEFerroviariaCompleted {
            add {
                this.ah = ((consultarCPEFerroviariaCompletedEventHandler)(System.Delegate.Combine(this.ah, value)));
            }
            remove {
                this.ah = ((consultarCPEFerroviariaCompletedEventHandler)(System.Delegate.Remove(this.ah, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEFerroviariaDGCompletedEventHandler consultarCPEFerroviariaDGCompleted {
            add {
                this.ai = ((consultarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Combine(this.ai, value)));
            }
            remove {
                this.ai = ((consultarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Remove(this.ai, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEAutomotorDGCompletedEventHandler consultarCPEAutomotorDGCompleted {
            add {
                this.aj = ((consultarCPEAutomotorDGCompletedEventHandler)(System.Delegate.Combine(this.aj, value)));
            }
            remove {
                this.aj = ((consultarCPEAutomotorDGCompletedEventHandler)(System.Delegate.Remove(this.aj, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEEmisionDestinoDGCompletedEventHandler consultarCPEEmisionDestinoDGCompleted {
            add {
                this.ak = ((consultarCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.ak, value)));
            }
            remove {
                this.ak = ((consultarCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.ak, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEDuctosCompletedEventHandler consultarCPEDuctosCompleted {
            add {
                this.al = ((consultarCPEDuctosCompletedEventHandler)(System.Delegate.Combine(this.al, value)));
            }
            remove {
                this.al = ((consultarCPEDuctosCompletedEventHandler)(System.Delegate.Remove(this.al, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaCompleted {
            // Each destination-change variant has its own event. Subscribing to one does not
            // report completions of the others.
            add {
                this.am = ((nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler)(System.Delegate.Combine(this.am, value)));
            }
            remove {
                this.am = ((nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler)(System.Delegate.Remove(this.am, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaDGCompleted {
            add {
                this.an = ((nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Combine(this.an, value)));
            }
            remove {
                this.an = ((nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Remove(this.an, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorDGCompleted {
            add {
                this.ao = ((nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler)(System.Delegate.Combine(this.ao, value)));
            }
            remove {
                this.ao = ((nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler)(System.Delegate.Remove(this.ao, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted {
            add {
                this.ap = ((nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.ap, value)));
            }
            remove {
                this.ap = ((nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.ap, value)));
            }
        }
    }
}

#pragma warning restore 1591
