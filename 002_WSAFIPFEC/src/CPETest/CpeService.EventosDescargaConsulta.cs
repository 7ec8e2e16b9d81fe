/*
 * Provides the subscription points for this SOAP client's asynchronous completion events, with one
 * event per operation. Each event has explicit add and remove accessors. These rebuild the event's
 * own stored delegate with Delegate.Combine or Delegate.Remove and write the result back to that
 * field. Subscribing and unsubscribing only replace the stored delegate, and nothing in this file
 * raises an event or reads the handlers. Warning 1591, which reports public members with no XML
 * documentation, is switched off here and switched back on at the end of the file.
 */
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
                this.rechazoCPECompletedHandler = ((rechazoCPECompletedEventHandler)(System.Delegate.Combine(this.rechazoCPECompletedHandler, value)));
            }
            // Delegate.Remove drops only the last matching occurrence. It returns null once no
            // handlers remain, so the event reads as having no subscribers again.
            remove {
                // Removing a handler that was never added leaves the list unchanged and throws
                // nothing. Passing null is also allowed.
                this.rechazoCPECompletedHandler = ((rechazoCPECompletedEventHandler)(System.Delegate.Remove(this.rechazoCPECompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event descargadoDestinoCPECompletedEventHandler descargadoDestinoCPECompleted {
            // Adding the same handler twice makes it run twice per completion. Removing it once
            // leaves one copy subscribed.
            add {
                // A += on this event from any caller runs this accessor, with value holding the
                // handler being added. A null value leaves the stored delegate as it was.
                this.descargadoDestinoCPECompletedHandler = ((descargadoDestinoCPECompletedEventHandler)(System.Delegate.Combine(this.descargadoDestinoCPECompletedHandler, value)));
            }
            // Worked example: after adding A, then B, then A again, the list is A, B, A. One
            // removal of A matches the last A and leaves A, B.
            remove {
                // The stored delegate is read once, passed to Remove and replaced by the result,
                // so the previous list object is never altered in place.
                this.descargadoDestinoCPECompletedHandler = ((descargadoDestinoCPECompletedEventHandler)(System.Delegate.Remove(this.descargadoDestinoCPECompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler descargadoDestinoCPEEmisionDestinoDGCompleted {
            // This event keeps its own delegate, separate from the similar event above. Sharing
            // one delegate between two events would make the subscribers of one also receive the
            // other's notifications.
            add {
                // Because the accessors are written out, code outside the class can only use +=
                // and -= on this event. It cannot assign the event or invoke it directly.
                this.descargadoDestinoCPEEmisionDestinoDGCompletedHandler = ((descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.descargadoDestinoCPEEmisionDestinoDGCompletedHandler, value)));
            }
            // A combined value is removed only as one contiguous run. With A, B, C stored,
            // removing the pair A, B leaves C, while removing A, C changes nothing because they
            // are not adjacent.
            remove {
                // If the removed handler was the only one, the field becomes null again, which is
                // the same state as before any subscription.
                this.descargadoDestinoCPEEmisionDestinoDGCompletedHandler = ((descargadoDestinoCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.descargadoDestinoCPEEmisionDestinoDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event aceptarEmisionDGCompletedEventHandler aceptarEmisionDGCompleted {
            // Add and remove must name the same delegate. Otherwise unsubscribing silently fails
            // and the handler keeps firing.
            add {
                // A handler bound to an instance method holds a reference to that object. The
                // subscriber therefore stays reachable for as long as this client keeps the stored
                // delegate.
                this.aceptarEmisionDGCompletedHandler = ((aceptarEmisionDGCompletedEventHandler)(System.Delegate.Combine(this.aceptarEmisionDGCompletedHandler, value)));
            }
            // Removal matches by target object and method. The same method on a different instance
            // counts as a different handler and is not taken off.
            remove {
                this.aceptarEmisionDGCompletedHandler = ((aceptarEmisionDGCompletedEventHandler)(System.Delegate.Remove(this.aceptarEmisionDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event rechazarEmisionDGCompletedEventHandler rechazarEmisionDGCompleted {
            // The cast in Remove is needed for the same reason as in Combine. A null result casts
            // to null without error.
            add {
                // Adding a combined delegate appends its whole list in order. With A stored,
                // adding a value that holds B, C gives A, B, C.
                this.rechazarEmisionDGCompletedHandler = ((rechazarEmisionDGCompletedEventHandler)(System.Delegate.Combine(this.rechazarEmisionDGCompletedHandler, value)));
            }
            // An inline lambda written again at -= is a separate method from the one passed to +=,
            // so it does not match. Removal needs the delegate instance kept from the original
            // subscription.
            remove {
                this.rechazarEmisionDGCompletedHandler = ((rechazarEmisionDGCompletedEventHandler)(System.Delegate.Remove(this.rechazarEmisionDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event aceptarEmisionDestinoDGCompletedEventHandler aceptarEmisionDestinoDGCompleted {
            // Only a delegate of this event's own handler type, or a method group convertible to
            // it, can be passed here. A delegate variable typed for another event will not
            // compile.
            add {
                this.aceptarEmisionDestinoDGCompletedHandler = ((aceptarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.aceptarEmisionDestinoDGCompletedHandler, value)));
            }
            remove {
                this.aceptarEmisionDestinoDGCompletedHandler = ((aceptarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.aceptarEmisionDestinoDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event rechazarEmisionDestinoDGCompletedEventHandler rechazarEmisionDestinoDGCompleted {
            add {
                this.rechazarEmisionDestinoDGCompletedHandler = ((rechazarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.rechazarEmisionDestinoDGCompletedHandler, value)));
            }
            remove {
                // Removing from a null field returns null, so unsubscribing from this event while
                // it has no handlers leaves the field null.
                this.rechazarEmisionDestinoDGCompletedHandler = ((rechazarEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.rechazarEmisionDestinoDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEPorDestinoCompletedEventHandler consultarCPEPorDestinoCompleted {
            // Subscribers are called in the order they were added, because Combine appends to the
            // end of the list.
            add {
                this.consultarCPEPorDestinoCompletedHandler = ((consultarCPEPorDestinoCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEPorDestinoCompletedHandler, value)));
            }
            // When several entries equal the handler, each -= takes off just one of them. To clear
            // every copy, remove it as many times as it was added.
            remove {
                this.consultarCPEPorDestinoCompletedHandler = ((consultarCPEPorDestinoCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEPorDestinoCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEPPendientesDeResolucionCompletedEventHandler consultarCPEPPendientesDeResolucionCompleted {
            // A handler removed while a completion is being raised may still be called for that
            // one completion. The removal replaces the stored delegate but does not change the one
            // already in use.
            add {
                this.consultarCPEPPendientesDeResolucionCompletedHandler = ((consultarCPEPPendientesDeResolucionCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEPPendientesDeResolucionCompletedHandler, value)));
            }
            remove {
                // After the last handler is removed the field holds null rather than an empty
                // delegate, so any reader of it has to allow for null.
                this.consultarCPEPPendientesDeResolucionCompletedHandler = ((consultarCPEPPendientesDeResolucionCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEPPendientesDeResolucionCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event cerrarContingenciaCPECompletedEventHandler cerrarContingenciaCPECompleted {
            add {
                this.cerrarContingenciaCPECompletedHandler = ((cerrarContingenciaCPECompletedEventHandler)(System.Delegate.Combine(this.cerrarContingenciaCPECompletedHandler, value)));
            }
            remove {
                this.cerrarContingenciaCPECompletedHandler = ((cerrarContingenciaCPECompletedEventHandler)(System.Delegate.Remove(this.cerrarContingenciaCPECompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler cerrarContingenciaCPEEmisionDestinoDGCompleted {
            // This event and the contingency-closing event above keep separate fields, so clearing
            // the handlers of one leaves the other's in place.
            add {
                this.cerrarContingenciaCPEEmisionDestinoDGCompletedHandler = ((cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.cerrarContingenciaCPEEmisionDestinoDGCompletedHandler, value)));
            }
            remove {
                this.cerrarContingenciaCPEEmisionDestinoDGCompletedHandler = ((cerrarContingenciaCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.cerrarContingenciaCPEEmisionDestinoDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarPlantasCompletedEventHandler consultarPlantasCompleted {
            // Plant queries have two events, this one and the DG variant below. A subscriber
            // wanting both completions must add itself to each.
            add {
                this.consultarPlantasCompletedHandler = ((consultarPlantasCompletedEventHandler)(System.Delegate.Combine(this.consultarPlantasCompletedHandler, value)));
            }
            // Worked example: with A, B, C stored, removing B leaves A, C, and the remaining
            // handlers keep their original order.
            remove {
                this.consultarPlantasCompletedHandler = ((consultarPlantasCompletedEventHandler)(System.Delegate.Remove(this.consultarPlantasCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarPlantasDGCompletedEventHandler consultarPlantasDGCompleted {
            // Combine leaves both of its inputs untouched, so the list stored before this add
            // stays valid for anything still holding it.
            add {
                this.consultarPlantasDGCompletedHandler = ((consultarPlantasDGCompletedEventHandler)(System.Delegate.Combine(this.consultarPlantasDGCompletedHandler, value)));
            }
            remove {
                this.consultarPlantasDGCompletedHandler = ((consultarPlantasDGCompletedEventHandler)(System.Delegate.Remove(this.consultarPlantasDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event autorizarCPEFerroviariaCompletedEventHandler autorizarCPEFerroviariaCompleted {
            // The rail authorization events follow the same add and remove rules as the ones
            // above. Only the handler type and the stored delegate differ.
            add {
                this.autorizarCPEFerroviariaCompletedHandler = ((autorizarCPEFerroviariaCompletedEventHandler)(System.Delegate.Combine(this.autorizarCPEFerroviariaCompletedHandler, value)));
            }
            // A combined value passed here is removed only if all of its handlers appear next to
            // each other, in the same order, in the stored list.
            remove {
                this.autorizarCPEFerroviariaCompletedHandler = ((autorizarCPEFerroviariaCompletedEventHandler)(System.Delegate.Remove(this.autorizarCPEFerroviariaCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event autorizarCPEFerroviariaDGCompletedEventHandler autorizarCPEFerroviariaDGCompleted {
            // The DG rail authorization event has its own field and handler type, distinct from
            // those of the plain rail authorization event above.
            add {
                this.autorizarCPEFerroviariaDGCompletedHandler = ((autorizarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Combine(this.autorizarCPEFerroviariaDGCompletedHandler, value)));
            }
            remove {
                this.autorizarCPEFerroviariaDGCompletedHandler = ((autorizarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Remove(this.autorizarCPEFerroviariaDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEFerroviariaCompletedEventHandler consultarCPEFerroviariaCompleted {
            // This rail query event and its DG counterpart below share no handlers. A subscriber
            // wanting both must add itself to each.
            add {
                this.consultarCPEFerroviariaCompletedHandler = ((consultarCPEFerroviariaCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEFerroviariaCompletedHandler, value)));
            }
            // Removal compares method and target, not delegate identity. A handler created anew
            // from the same method and object still matches the stored one and removes it.
            remove {
                this.consultarCPEFerroviariaCompletedHandler = ((consultarCPEFerroviariaCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEFerroviariaCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEFerroviariaDGCompletedEventHandler consultarCPEFerroviariaDGCompleted {
            add {
                this.consultarCPEFerroviariaDGCompletedHandler = ((consultarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEFerroviariaDGCompletedHandler, value)));
            }
            remove {
                this.consultarCPEFerroviariaDGCompletedHandler = ((consultarCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEFerroviariaDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEAutomotorDGCompletedEventHandler consultarCPEAutomotorDGCompleted {
            // A handler made from a static method has no target object, so any delegate built from
            // that same static method matches it on removal.
            add {
                this.consultarCPEAutomotorDGCompletedHandler = ((consultarCPEAutomotorDGCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEAutomotorDGCompletedHandler, value)));
            }
            remove {
                this.consultarCPEAutomotorDGCompletedHandler = ((consultarCPEAutomotorDGCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEAutomotorDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEEmisionDestinoDGCompletedEventHandler consultarCPEEmisionDestinoDGCompleted {
            // Adding a handler does not call it. The stored delegate only determines which
            // handlers exist the next time the event is raised.
            add {
                this.consultarCPEEmisionDestinoDGCompletedHandler = ((consultarCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEEmisionDestinoDGCompletedHandler, value)));
            }
            remove {
                this.consultarCPEEmisionDestinoDGCompletedHandler = ((consultarCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEEmisionDestinoDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event consultarCPEDuctosCompletedEventHandler consultarCPEDuctosCompleted {
            // The Ductos query event follows the same accessor pattern. The value may be a single
            // handler or a combined list built elsewhere.
            add {
                this.consultarCPEDuctosCompletedHandler = ((consultarCPEDuctosCompletedEventHandler)(System.Delegate.Combine(this.consultarCPEDuctosCompletedHandler, value)));
            }
            // Worked example: adding A to an empty event and then removing A returns the field to
            // null.
            remove {
                this.consultarCPEDuctosCompletedHandler = ((consultarCPEDuctosCompletedEventHandler)(System.Delegate.Remove(this.consultarCPEDuctosCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaCompleted {
            // Each destination-change variant has its own event. Subscribing to one does not
            // report completions of the others.
            add {
                this.nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler = ((nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler)(System.Delegate.Combine(this.nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler, value)));
            }
            // Worked example: with A, B stored and value holding B, A, nothing is removed, because
            // B, A does not appear as a run in A, B.
            remove {
                this.nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler = ((nuevoDestinoDestinatarioCPEFerroviariaCompletedEventHandler)(System.Delegate.Remove(this.nuevoDestinoDestinatarioCPEFerroviariaCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler nuevoDestinoDestinatarioCPEFerroviariaDGCompleted {
            // The DG variant of the rail destination change keeps its own field and its own
            // handler type.
            add {
                this.nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler = ((nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Combine(this.nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler, value)));
            }
            remove {
                this.nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler = ((nuevoDestinoDestinatarioCPEFerroviariaDGCompletedEventHandler)(System.Delegate.Remove(this.nuevoDestinoDestinatarioCPEFerroviariaDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler nuevoDestinoDestinatarioCPEAutomotorDGCompleted {
            // The Automotor DG destination change event has a handler type of its own, so its
            // handlers cannot be attached to the rail variants above.
            add {
                this.nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler = ((nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler)(System.Delegate.Combine(this.nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler, value)));
            }
            remove {
                this.nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler = ((nuevoDestinoDestinatarioCPEAutomotorDGCompletedEventHandler)(System.Delegate.Remove(this.nuevoDestinoDestinatarioCPEAutomotorDGCompletedHandler, value)));
            }
        }
        
        /// <remarks/>
        public event nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler nuevoDestinoDestinatarioCPEEmisionDestinoDGCompleted {
            add {
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler = ((nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Combine(this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler, value)));
            }
            // Removal here touches only this event's field, so the handlers of every other event
            // in this file stay as they were.
            remove {
                this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler = ((nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedEventHandler)(System.Delegate.Remove(this.nuevoDestinoDestinatarioCPEEmisionDestinoDGCompletedHandler, value)));
            }
        }
    }
}

#pragma warning restore 1591
