/*
 * Business layer for residents: counting and listing pending ones, listing all, fetching by Id,
 * recording a first entry, creating, updating, deleting, authorizing and rejecting. Each method
 * hands its Acceso and other arguments to one ResidenteDB instance and returns its result
 * unchanged. Every call is wrapped the same way: any exception is caught and replaced by a new
 * Exception that carries only the original message, so callers can show the text but lose the
 * original type and stack trace.
 */
using velveRia.DataBase;
using velveRia.Models;
using System;
using System.Collections.Generic;
using System.Web;

namespace velveRia.BussinesLogic
{
    public class ResidenteBL
    {
        private ResidenteDB residentedb = new ResidenteDB();

        /// <summary>
        /// Returns the count from ResidenteDB as is; Listar_Pendientes returns the matching rows
        /// themselves.
        /// </summary>
        public int Cantidad_Pendientes(Acceso pentrada)
        {
            try
            {
                return residentedb.Cantidad_Pendientes(pentrada);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        public List<velveRia.Models.Residente> Listar_Pendientes(Acceso pentrada)
        {
            try
            {
                return residentedb.Listar_Pendientes(pentrada);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }
        public List<velveRia.Models.Residente> Listar(Acceso pentrada)
        {
            try
            {
                return residentedb.Listar(pentrada);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Returns a list even though it takes a single Id; ResidenteDB decides whether it holds
        /// zero, one or more rows.
        /// </summary>
        public List<velveRia.Models.Residente> Dato_Residente(Acceso pentrada, int Id)
        {
            try
            {
                return residentedb.Dato_Residente(pentrada, Id);

            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// A separate data-layer path from Registrar, although both take the same Residente model.
        /// </summary>
        public bool Registra_1er_Ingreso(Acceso pentrada, Residente residente)
        {
            try
            {
                return residentedb.Registra_1er_Ingreso(pentrada, residente);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        public bool Registrar(Acceso pentrada, Residente residente)
        {
            try
            {
                return residentedb.Registrar(pentrada, residente);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        public bool Actualizar(Acceso pentrada, Residente residente)
        {
            try
            {
                return residentedb.Actualizar(pentrada, residente);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        public bool Eliminar(Acceso pentrada, int pId)
        {
            try
            {
                return residentedb.Eliminar(pentrada, pId);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        /// <summary>
        /// Autorizar and Rechazar take only the Id; which decision is recorded depends on which
        /// method is called, not on a flag.
        /// </summary>
        public bool Autorizar(Acceso pentrada, int pId)
        {
            try
            {
                return residentedb.Autorizar(pentrada, pId);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }

        public bool Rechazar(Acceso pentrada, int pId)
        {
            try
            {
                return residentedb.Rechazar(pentrada, pId);
            }
            catch (Exception ex)
            {
                throw new Exception(ex.Message);
            }
        }



    }
}
