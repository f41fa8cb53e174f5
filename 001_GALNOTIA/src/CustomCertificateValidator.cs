using System;
using System.IdentityModel.Selectors;
using System.IdentityModel.Tokens;
using System.Security.Cryptography.X509Certificates;

namespace GALNOTIA
{
    /// <summary>
    /// Checks the payment server's certificate by its name alone: the certificate must be issued to
    /// the name given (its simple name, the CN of the subject).
    /// </summary>
    class CustomCertificateValidator : X509CertificateValidator
    {
        private string certificateName;

        public CustomCertificateValidator(string name)
        {
            certificateName = name;
        }

        public override void Validate(X509Certificate2 certificate)
        {
            if (certificate == null)
                throw new ArgumentNullException("certificate");
            if (certificate.GetNameInfo(X509NameType.SimpleName, false) != certificateName)
                throw new SecurityTokenValidationException("The server certificate " + certificate.Subject + " is not " + certificateName + ".");
        }
    }
}
