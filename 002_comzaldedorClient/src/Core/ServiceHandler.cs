/*
 * Reports whether the remote service answers. IsServiceAlive returns the result of
 * Service.Connect, or false if that call throws, in which case it logs a failure line and the
 * exception text.
 */
using System;
using System.Web;
using com.zaldedor.Client.services;
using com.zaldedor.CoreLibrary.Core;

namespace com.zaldedor.Client.Core
{
    public class ServiceHandler
    {
        public bool IsServiceAlive()
        {
            Service service = new Service();
            bool status = false;
            try
            {
                status = service.Connect();
            }
            catch (Exception ex)
            {
                Logs.Write("ServiceConnectionFailed");
                Logs.Write(ex.ToString());
                return status;
            }
            return status;
        }

    }
}
