using System;
using System.Collections.Generic;

namespace Cyrinex.Expertis.Business.General
{
    /// <summary>
    /// Result of a batch process shown to the user: the elements it created and the errors it met.
    /// Callers grow the arrays themselves (ReDim Preserve), so both start empty, never null.
    /// </summary>
    [Serializable]
    public class LogProcess
    {
        public CreateElement[] CreatedElements = new CreateElement[0];
        public ClassErrors[] Errors = new ClassErrors[0];
        public List<LogProcessItem> LogProcessItems = new List<LogProcessItem>();

        public LogProcess()
        {
        }

        public void AddError(string Elements, string MessageError)
        {
            Array.Resize(ref Errors, Errors.Length + 1);
            Errors[Errors.Length - 1] = new ClassErrors(Elements, MessageError);
        }

        public void AddCreatedElement(object IDElement, string NElement)
        {
            Array.Resize(ref CreatedElements, CreatedElements.Length + 1);
            CreatedElements[CreatedElements.Length - 1] = new CreateElement(IDElement, NElement);
        }
    }

    /// <summary>An element (document, record) created by a process.</summary>
    [Serializable]
    public class CreateElement
    {
        public object IDElement;
        public string NElement;
        public string ExtraInfo;
        public string MessageError;

        public CreateElement()
        {
        }

        public CreateElement(object IDElement, string NElement)
        {
            this.IDElement = IDElement;
            this.NElement = NElement;
        }
    }

    /// <summary>An error met by a process: the element(s) it concerns and its message.</summary>
    [Serializable]
    public class ClassErrors
    {
        public string Elements;
        public string MessageError;

        public ClassErrors()
        {
        }

        public ClassErrors(string Elements, string MessageError)
        {
            this.Elements = Elements;
            this.MessageError = MessageError;
        }
    }

    /// <summary>One line of a detailed process log: the document it concerns, or an error.</summary>
    [Serializable]
    public class LogProcessItem
    {
        public object ID;
        public object Contador;
        public Cyrinex.Expertis.Business.BusinessEnum.enumTipoDocumentoCreado TipoDocumento;
        public bool EsError;
        public string Texto;

        public LogProcessItem()
        {
        }
    }
}
